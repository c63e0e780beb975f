/*
 * Reads the region list from spRegionGetRegion into a list. GetRegionList is static and opens and
 * disposes its own context, so it needs no Region instance.
 */
using System.Collections.Generic;
using System.Linq;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class Region
    {
        public Region()
        { 
        }
        
        public static List<Melsabex.RALDERIA.EltaVik.Entity.spRegionGetRegion_Result> GetRegionList()
        {
            using (var context = new RALDERIAEntities())
            {
               return context.spRegionGetRegion().ToList();
            }
        }
    }
}

/*
 * Named list of Region objects that behaves the same as List.
 */
using System.Collections.Generic;

namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    public class RegionList:List<Region>
    {
        public RegionList()
            : base()
        {

        }
    }
}

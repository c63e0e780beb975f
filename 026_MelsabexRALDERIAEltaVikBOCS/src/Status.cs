/*
 * LookupValuesSelectAll returns the rows of spStatusSelectActive, reading them into a list inside
 * a short-lived EDM.RALDERIAEntities context. The class holds no state.
 */
using Melsabex.RALDERIA.DA;
using System.Collections.Generic;
using System.Linq;
using BusinessEntity = Melsabex.RALDERIA.EltaVik.BusinessEntity;
using EDM = Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Entity = Melsabex.RALDERIA.EltaVik.Entity;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class Status
    {
        #region Default Constructor
        public Status()
        { }
        #endregion

        #region Static Methods
        public static List<Entity.spStatusSelectActive_Result> LookupValuesSelectAll()
        {
            using (EDM.RALDERIAEntities context = new EDM.RALDERIAEntities())
            {
                return context.spStatusSelectActive().ToList();
            }
        }
        #endregion
    }
}

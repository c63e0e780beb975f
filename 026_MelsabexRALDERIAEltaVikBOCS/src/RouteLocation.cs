/*
 * Returns every route location from spRouteLocationSelectAll, reading the rows into a list before
 * the short-lived EDM.RALDERIAEntities context is disposed. The class holds no state.
 */
using System.Collections.Generic;
using System.Linq;
using EDM = Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Entity = Melsabex.RALDERIA.EltaVik.Entity;
using BusinessEntity = Melsabex.RALDERIA.EltaVik.BusinessEntity;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class RouteLocation
    {
        #region Default Constructor
        public RouteLocation()
        { }
        #endregion

        #region Static Methods
        public static List<Entity.spRouteLocationSelectAll_Result>  RouteLocationsFetch()
        {
            using (EDM.RALDERIAEntities context = new EDM.RALDERIAEntities())
            {
                return context.spRouteLocationSelectAll().ToList();
            }
        }
        #endregion
    }
}

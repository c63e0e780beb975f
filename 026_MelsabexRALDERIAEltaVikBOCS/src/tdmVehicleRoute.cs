/*
 * Links a vehicle to a route for a given vehicle event, active by default, and returns the
 * procedure's int result.
 */
using System.Linq;
using Entity = Melsabex.RALDERIA.EltaVik.Entity;
using EntityDataModel = Melsabex.RALDERIA.EltaVik.EntityDataModel;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class tdmVehicleRoute
    {
        public static int Insert(int vehicleID, int routeID, int vehicleEventID, bool active = true)
        {
            using (var ralderiaEntities = new EntityDataModel.RALDERIAEntities())
            {
                // SingleOrDefault throws if more than one row comes back, and a null or missing
                // result is returned as -1.
                int? result = ralderiaEntities.tdm_spVehicleRouteInsert(vehicleID, routeID, vehicleEventID, active).SingleOrDefault();
                return (result.HasValue) ? result.Value : -1;
            }

        }

    }
}

/*
 * Reads and updates one vehicle's price record through two stored procedures. Each call opens and
 * disposes its own context, and the action flag is passed to the procedure unchanged.
 */
using System.Linq;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.Entity;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class CdMVehiclePrice
    {
        public static cdm_spVehiclePriceSelectRecord_Result VehiclePriceSelectRecord(int vehicleID, bool action)
        {
            using (RALDERIAEntities entities = new RALDERIAEntities())
            {
                return entities.cdm_spVehiclePriceSelectRecord(vehicleID, action).FirstOrDefault();
            }
        }

        /// <summary>
        /// Returns the procedure's first value cast to int.
        /// </summary>
        public static int VehiclePriceUpdateRecord(int vehicleID, bool action)
        {
            using (RALDERIAEntities entities = new RALDERIAEntities())
            {
                return (int)entities.cdm_spVehiclePriceUpdateRecord(vehicleID, action).FirstOrDefault();
            }
        }
    }
}

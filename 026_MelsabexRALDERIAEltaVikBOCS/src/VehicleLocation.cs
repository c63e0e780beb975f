/*
 * Loads a vehicle's park zone and row/bay as recorded for a given vehicle event, using an
 * entity-model stored procedure.
 */
using System;
using System.Linq;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.Entity;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class VehicleLocation
    {
        #region Properties 

        public string ParkZone { get; set; }
        public string RowBay { get; set; }

        #endregion

        #region constructors 

        public VehicleLocation() { }

        public VehicleLocation(int vehicleID, int vehicleEventID)
        {
            using (RALDERIAEntities _dbContext = new RALDERIAEntities())
            {
                dbo_spVehicleLocationSelectByVehicleIDVehicleEventID_Result _location = _dbContext.dbo_spVehicleLocationSelectByVehicleIDVehicleEventID(vehicleID, vehicleEventID).FirstOrDefault();

                // With no matching row, both properties stay null. With a row, null columns become
                // empty strings, so callers can tell a missing record from a blank location.
                if (_location != null)
                {
                    ParkZone = _location.fdZone ?? String.Empty;
                    this.RowBay = _location.fdRowBay ?? String.Empty;
                }
            }
        }

        #endregion
    }
}

/*
 * Static helpers that insert a vehicle pedimento record and look up load IDs through stored
 * procedures on the RALDERIA entity context. Each method opens and disposes its own context.
 */
using System;
using System.Linq;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class VehiclePedimento
    {
        #region constructors 

        public VehiclePedimento() { }

        #endregion

        /// <summary>
        /// The load vehicle and vessel voyage cross-reference IDs may be null and are passed
        /// through unchanged. The procedure's first result is taken as the new record's ID.
        /// </summary>
        public static int Insert(int? loadVehicleID
                                    , int? vehicleVesselVoyageXRefID
                                    , int vehicleID
                                    , DateTime pedimentoDate
                                    , string pedimentoNumber
                                    , string remesaNumber
                                    , string pedimentoReference
                                    , DateTime crossingDate
                                    , bool customResult
            ) 
        {
            using (RALDERIAEntities _dbContext = new RALDERIAEntities())
            {
                int? _vehiclePedimentoID = _dbContext.tdm_spVehiclePedimentoInsert(loadVehicleID, vehicleVesselVoyageXRefID, vehicleID, pedimentoDate, pedimentoNumber, remesaNumber,
                        pedimentoReference, crossingDate, customResult).FirstOrDefault();

                // If the procedure returns no row or a null ID, .Value throws
                // InvalidOperationException instead of returning 0.
                return _vehiclePedimentoID.Value; 
            }
        }


        public static int SelectLatestLoadIDByNameTransportationModeIDCustomerID(string loadName
                            , int transportationModeID
                            , int customerID)
        {
            using (RALDERIAEntities _dbContext = new RALDERIAEntities())
            {
                // With no matching load, FirstOrDefault gives null and .Value throws
                // InvalidOperationException.
                return _dbContext.dbo_spLoadSelectLatestIDByNameTransportationModeIDCustomerID(loadName, transportationModeID, customerID).FirstOrDefault().Value; 
            }
        }
    }
}

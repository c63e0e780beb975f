/*
 * Records production status changes for vehicles and reads current and per-manufacturer status
 * data, all through stored procedures on RALDERIAEntities. InsertUpdateVehicleProductionStatus
 * reads the vehicle's current status row first. It skips the write when that row is newer or has
 * the same code; otherwise it resolves the manufacturer's status ID, logs a vehicle event and
 * inserts a status row tied to that event, all inside one transaction scope. When the status moves
 * off "KZ" and the prior row came from one of three named EDI sources, it traces that row to its
 * import batch and, if the batch differs from the caller's, stages a back-status notification in
 * the export database.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Transactions;
using Melsabex.RALDERIA.BO;
using Melsabex.RALDERIA.DA;
using Melsabex.RALDERIA.EltaVik.BO;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel;
using Melsabex.Library;
using Melsabex.Transactions;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class VehicleProductionStatus
    {
        #region "Public Functions"

        /// <summary>
        /// Returns the ID of the row that holds the vehicle's status after the call: the existing
        /// current row when no change is made, otherwise the newly inserted row. ediImportBatchID
        /// is used only in the back-notification check, and scac and description only in the event
        /// text.
        /// </summary>
        public static int InsertUpdateVehicleProductionStatus(BO.Vehicle vehicle, string productionStatusCode, DateTime productionStatusDate, int eventSourceID, int eventSourceRecordID, int ediImportBatchID, string scac, string description)
        {
            // Stays 0 unless the current row is kept; a 0 here is what tells the code below to
            // write a new row.
            int vehicleProductionStatusID = 0;

            using (RALDERIAEntities ralderiaEntity = new RALDERIAEntities())
            {
                dbo_spVehicleProductionStatusSelectCurrent_Result vehicleProductionStatusCurrent = ralderiaEntity.dbo_spVehicleProductionStatusSelectCurrent(vehicle.Properties.VehicleID).FirstOrDefault<dbo_spVehicleProductionStatusSelectCurrent_Result>();

                if (vehicleProductionStatusCurrent != null)
                {
                    // Out-of-order or repeated messages do not replace the current status. For
                    // example, a current row dated 10:00 and a new code dated 09:00 keeps the
                    // current row, and the same code at any date also keeps it. Only a different
                    // code with an equal or later date falls through to the insert.
                    if (vehicleProductionStatusCurrent.fdProductionStatusDate > productionStatusDate || vehicleProductionStatusCurrent.fdProductionStatusCode == productionStatusCode)
                    {
                        vehicleProductionStatusID = vehicleProductionStatusCurrent.fdVehicleProductionStatusID;
                    }
                }

                if (vehicleProductionStatusID == 0)
                {
                    // Status codes are defined per manufacturer, so the code is resolved using the
                    // vehicle's ManufacturerID. A 0 result rejects the update as a
                    // ValidationException before anything is written.
                    int productionStatusID = ralderiaEntity.dbo_spProductionStatusSelectID(vehicle.Properties.ManufacturerID, productionStatusCode).FirstOrDefault<int?>().Value;

                    if (productionStatusID == 0)
                    {
                        throw new ValidationException(string.Format("An active Production Status {0} does not exist for ManufacturerID {1}.", productionStatusCode, vehicle.Properties.ManufacturerID.ToString()));
                    }

                    // The event, the status row and any back notification share one Required
                    // scope, and scope.Complete is reached only if none of these steps throws.
                    using (TxScope scope = new TxScope(TransactionScopeOption.Required))
                    {
                        // The event is logged first because the status insert needs its ID. With
                        // no prior status the text reads like "Production Status changed from None
                        // to X via description for scac."
                        int vehicleEventID = (int)Melsabex.RALDERIA.BO.Vehicle.LogEvent(EnumEvent.eEventProductionStatusUpdate, vehicle.Properties.VehicleID, 0, 0, productionStatusDate.ToString(), string.Empty, string.Empty, string.Format("Production Status changed from {0} to {1} via {2} for {3}.", vehicleProductionStatusCurrent == null ? "None" : vehicleProductionStatusCurrent.fdProductionStatusCode, productionStatusCode, description, scac), 0, eventSourceID, eventSourceRecordID, productionStatusDate.ToString());

                        if (vehicleEventID <= 0)
                        {
                            throw new Exception(string.Format("Vehicle Event could not be created for Production Status Update to VehicleID {0}.", vehicle.Properties.VehicleID.ToString()));
                        }

                        vehicleProductionStatusID = ralderiaEntity.dbo_spVehicleProductionStatusInsertEF(vehicle.Properties.VehicleID, vehicleEventID, productionStatusID, productionStatusDate).FirstOrDefault<int?>().Value;

                        if (vehicleProductionStatusID <= 0)
                        {
                            throw new Exception(string.Format("Vehicle Production Status Update could not be created VehicleID {0}.", vehicle.Properties.VehicleID.ToString()));
                        }

                        // Only a move away from "KZ" is checked. It also needs the prior row to
                        // have recorded both a source and a source record, since both are used to
                        // find the batch that set it.
                        if (vehicleProductionStatusCurrent != null && vehicleProductionStatusCurrent.fdProductionStatusCode == "KZ")
                        {
                            if (productionStatusCode != "KZ" && vehicleProductionStatusCurrent.fdEventSourceRecordID != 0 && vehicleProductionStatusCurrent.fdEventSourceID != 0)
                            {
                                
                                BO.EventSource eventSource = new BO.EventSource();
                                // Source IDs are looked up by name on each call. A prior source
                                // matching none of the three leaves the batch ID at 0, and no
                                // notification is sent.
                                int intEventSourceCassionFCA = eventSource.FetchID("EDI-FCA 660 ASN");
                                int intEventSourceCassionFCAPlantHold = eventSource.FetchID("EDI-FCA 680 Plant Hold");
                                int intEventSourceICLASN = eventSource.FetchID("EDI-ICL 660 ASN");

                                using (EDIFVSCMS_Import_Entities ediRALDERIAImportEntity = new EDIFVSCMS_Import_Entities())
                                {
                                    int intOriginalEDIImportBatchID = 0;

                                    // Each source keeps its stage rows in its own table, so the
                                    // matching lookup maps the prior row's source record ID to the
                                    // import batch that carried it.
                                    if (vehicleProductionStatusCurrent.fdEventSourceID == intEventSourceCassionFCA)
                                    {
                                        intOriginalEDIImportBatchID = ediRALDERIAImportEntity.import_spFCA660ASNStageSelectEDIImportBatchIDByStageID(vehicleProductionStatusCurrent.fdEventSourceRecordID).FirstOrDefault<int?>().Value;
                                    }
                                    else if (vehicleProductionStatusCurrent.fdEventSourceID == intEventSourceCassionFCAPlantHold)
                                    {
                                        intOriginalEDIImportBatchID = ediRALDERIAImportEntity.import_spFCA680PlantHoldStageSelectEDIImportBatchIDByStageID(vehicleProductionStatusCurrent.fdEventSourceRecordID).FirstOrDefault<int?>().Value;
                                    }
                                    else if (vehicleProductionStatusCurrent.fdEventSourceID == intEventSourceICLASN)
                                    {
                                        intOriginalEDIImportBatchID = ediRALDERIAImportEntity.import_spICL660ASNStageSelectEDIImportBatchIDByStageID(vehicleProductionStatusCurrent.fdEventSourceRecordID).FirstOrDefault<int?>().Value;
                                    }

                                    if (intOriginalEDIImportBatchID > 0)
                                    {
                                        // A change arriving in the same batch that set "KZ" sends
                                        // nothing; only a different batch triggers the
                                        // notification.
                                        if (intOriginalEDIImportBatchID != ediImportBatchID)
                                        {
                                            string currentLocation = string.Empty;

                                            // A location ID of 0 means no current location. In
                                            // that case the name stays empty, and both are passed
                                            // to the stage insert as null.
                                            if (vehicle.Properties.CurrentLocationID != 0)
                                            {
                                                BO.Location currentVehicleLocation = new BO.Location(vehicle.Properties.CurrentLocationID);
                                                if (currentVehicleLocation != null && currentVehicleLocation.Properties.LocationID > 0)
                                                {
                                                    currentLocation = currentVehicleLocation.Properties.LocationName;
                                                }
                                            }

                                            int eventNotificationID = 0;

                                            using (EDIFVSCMS_Export_Entities ediRALDERIAExportEntity = new EDIFVSCMS_Export_Entities())
                                            {
                                                // Stages the old code and date alongside the new
                                                // code and date for the VIN, so the record carries
                                                // both sides of the change.
                                                eventNotificationID = ediRALDERIAExportEntity.export_spFCABackProductionStatusNotificationStageInsert(vehicle.Properties.VIN, vehicleProductionStatusCurrent.fdProductionStatusCode, vehicleProductionStatusCurrent.fdProductionStatusDate, productionStatusCode, productionStatusDate, vehicle.Properties.CurrentLocationID == 0 ? (int?)null : vehicle.Properties.CurrentLocationID, !string.IsNullOrEmpty(currentLocation) ? currentLocation : null).FirstOrDefault<int?>().Value;
                                            }

                                            if (eventNotificationID <= 0)
                                            {
                                                throw new Exception(string.Format("FCA Back Production Status Notification record could not be created for VIN {0}.", vehicle.Properties.VIN));
                                            }

                                        }
                                    }
                                }
                            }
                        }
                        scope.Complete();
                    }
                }
            }

            return vehicleProductionStatusID;
        }

        /// <summary>
        /// Returns the current status code, or an empty string when the vehicle has no status row.
        /// </summary>
        public static string SelectCurrentProductionStatus(int vehicleID)
        {
            using (RALDERIAEntities ralderiaEntity = new RALDERIAEntities())
            {
                dbo_spVehicleProductionStatusSelectCurrent_Result vehicleProductionStatusCurrent = ralderiaEntity.dbo_spVehicleProductionStatusSelectCurrent(vehicleID).FirstOrDefault<dbo_spVehicleProductionStatusSelectCurrent_Result>();

                if (vehicleProductionStatusCurrent != null)
                {
                    return vehicleProductionStatusCurrent.fdProductionStatusCode;
                }
                else
                {
                    return string.Empty;
                }

            }
        }

        /// <summary>
        /// ToList runs the procedure before the context is disposed, so the caller receives a fully
        /// built list.
        /// </summary>
        public static List<dbo_spProductionStatusSelectByManufacturer_Result> SelectProductionStautsByManufacturerID(int manufacturerID)
        {
            using (RALDERIAEntities ralderiaEntity = new RALDERIAEntities())
            {
                return ralderiaEntity.dbo_spProductionStatusSelectByManufacturer(manufacturerID).ToList();
            }
        }

        #endregion
    }
}

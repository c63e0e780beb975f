/*
 * Loads a customer's manually uploaded vehicle file into a staging table, then turns each staged
 * row into a saved vehicle. PreUploadFile records the file and bulk inserts its rows from XML in
 * one transaction. UpdatePreUploadColumnMappingsByFileID stores which configured field each of the
 * seven columns holds. ProcessFileAsync reads the staged rows and treats the first as a header
 * whose cells name field codes, filling the instance's FileFields map from it. Every later row is
 * read through that map, validated, saved as a vehicle with events, holds and shipping
 * instructions, then stamped as processed or given an error message.
 */
using System;
using System.Collections.Generic;
using System.Data.SqlTypes;
using System.Linq;
using System.Reflection;
using System.Threading.Tasks;
using Melsabex.RALDERIA.EltaVik.BO;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.Library;
using Melsabex.Transactions;
using VehicleUtil = Melsabex.RALDERIA.EltaVik.BO.Vehicle;
using MelsabexData = Melsabex.Data;
using MelsabexEnt = Melsabex.RALDERIA.EltaVik.Entity;
using MelsabexEntDM = Melsabex.RALDERIA.EltaVik.EntityDataModel;
using MelsabexLib = Melsabex.Library;
using MelsabexTxScope = Melsabex.Transactions.TxScope;

using static Melsabex.Common.Extensions;
using Melsabex.RALDERIA.EltaVik.Common;
using Melsabex.RALDERIA.DA;
using System.Data.Objects;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    /// <summary>
    /// The static members work on the staging tables directly. The instance members hold per-run
    /// state (FileFields, DefaultHolds) that ProcessFileAsync fills once from the header row and
    /// then shares across all row tasks, which only read it.
    /// </summary>
    public class ManualASNUpload
    {
        /// <summary>
        /// Maps a field code such as "VIN" or "DEALERCODE" to its customer configuration, whose
        /// fdFieldDefaultUploadIndex holds the 1-based staging column the code was found in. It
        /// holds only codes that appeared in the header row, so ContainsKey tells whether the file
        /// carries that field at all.
        /// </summary>
        private Dictionary<string, spManualASNFieldConfigurationFetchByCustomerID_Result> FileFields;

        public ManualASNUpload()
        {
            FileFields = new Dictionary<string, spManualASNFieldConfigurationFetchByCustomerID_Result>();
        }

        /// <summary>
        /// Returns every staged row of the file, header row included; ProcessFileAsync relies on
        /// the first element being that header.
        /// </summary>
        public static List<spManualASNPreUploadFetchByUserFileID_Result> FetchPreUploadByUserFileID(int fileID)
        {
            using (var entities = new RALDERIAEntities())
            {
                return entities.spManualASNPreUploadFetchByUserFileID(fileID).ToList();
            }
        }

        public static List<spManualASNUserFileFetchUnprocessedByUserID_Result> FetchUnprocessedUserFilesByUserID(int userID)
        {
            using (var entities = new RALDERIAEntities())
            {
                return entities.spManualASNUserFileFetchUnprocessedByUserID(userID).ToList();
            }
        }

        /// <summary>
        /// Returns the number of rows the bulk insert reports. It throws when the file record
        /// cannot be created or when that count differs from numberofLinesInFile.
        /// </summary>
        public static int PreUploadFile(int customerID, int userID, string fileName, string xmlFileData, int numberofLinesInFile)
        {
            int rowsUploaded = 0;

            using (var entities = new EntityDataModel.RALDERIAEntities())
            {
                // The file record and its staged rows are inserted in one scope, so a failure in
                // the bulk insert does not leave a file record on its own when this scope commits.
                using (MelsabexTxScope tx = new MelsabexTxScope(System.Transactions.TransactionScopeOption.Required))
                {
                    // The insert procedure returns the new file ID as its single result; a value
                    // of 0 is treated as a failed insert.
                    int fileId = entities.spManualASNUserFileInsert(fileName, userID, customerID).FirstOrDefault().ToString().To<int>();
                    if (fileId == 0)
                    {
                        throw new Exception("File Grouping insert failed.");
                    }

                    // A null result from the bulk insert is counted as zero rows, which then fails
                    // the line count check below unless the file was expected to be empty.
                    int? returnResult = entities.spManualASNPreUploadInitialBulkInsert(fileId, xmlFileData).FirstOrDefault();
                    rowsUploaded = returnResult.HasValue ? returnResult.To<int>() : 0;

                    tx.Complete();
                }

                // The count is compared only after the transaction scope has been completed and
                // disposed. For example, a 50-line file that yields 49 staged rows raises a
                // ValidationException here.
                if (rowsUploaded != numberofLinesInFile)
                {
                    throw new ValidationException("Number of rows pre-uploaded did not match the number of records in the file. please review.");
                }

                return rowsUploaded;
            }
        }

        /// <summary>
        /// Saves, for each of the seven staging columns, the ID of the configured field it holds,
        /// with null for a column left unmapped. It returns the first value the procedure yields as
        /// the affected row count, or 0 when there is no result object.
        /// </summary>
        public static int UpdatePreUploadColumnMappingsByFileID(int fileID, int? col1FieldID, int? col2FieldID, int? col3FieldID, int? col4FieldID, int? col5FieldID, int? col6FieldID, int? col7FieldID)
        {
            using (var entities = new EntityDataModel.RALDERIAEntities())
            {
                ObjectResult<int?> returnResult = entities.spManualASNPreUploadUpdateColumnMappingsByUserFileID(fileID, col1FieldID, col2FieldID, col3FieldID, col4FieldID, col5FieldID, col6FieldID, col7FieldID);
                int rowsAffected = returnResult == null ? 0 : returnResult.FirstOrDefault().To<int>();

                return rowsAffected;
            }
        }

        public int VINFieldIndex { get; set; }

        /// <summary>
        /// Holds codes that ProcessRowAsync places on every vehicle it saves, filled from the
        /// customer configuration when the header row is read.
        /// </summary>
        public List<spManualASNUploadCustomerDefaultHoldFetchByCustomerID_Result> DefaultHolds { get; private set; }
        /// <summary>
        /// Reads the header row to find which staging column holds each of the customer's
        /// configured fields, and keeps the ones that were found. Add throws on a duplicate key, so
        /// a second call on the same instance fails for codes already present. ProcessFileAsync is
        /// therefore the only caller, once per run.
        /// </summary>
        private void PopulateUserFileFieldMapppings(spManualASNPreUploadFetchByUserFileID_Result stageRow, int customerID)
        {           
            //get all possible fields found for customer
            List<spManualASNFieldConfigurationFetchByCustomerID_Result> possibleFields= ManualASNFieldConfiguration.FetchAllByCustomerID(customerID);
            //get all holds that need to happen upon upload
            DefaultHolds = ManualASNFieldConfiguration.FetchHoldsByCustomerID(customerID);
            //for each found possible field, populate the actual index from the 7 column preupload table
            foreach (spManualASNFieldConfigurationFetchByCustomerID_Result possibleField in possibleFields)
            {
                // Sets fdFieldDefaultUploadIndex on the configuration object itself, so the value
                // stored in FileFields carries the column number.
                UpdateFieldIndex(possibleField, stageRow);

                // Fields whose code is absent from the header get index 0 and are left out of
                // FileFields. Every later lookup therefore treats them as not supplied by this
                // file.
                if(possibleField.fdFieldDefaultUploadIndex > 0)//only interested if it was found based on default configuration
                {
                    FileFields.Add(possibleField.fdFieldCode, possibleField);
                }
            }                       
        }

        /// <summary>
        /// Scans all properties of the staged row for one whose value, upper-cased, equals the
        /// field code, and takes the column number from the property name. The digit sits at
        /// position 9 because "fdUserCol" is nine characters long. For example, fdUserCol3Value
        /// gives Substring(9, 1) = "3", so the index is 3. A null property value is compared as an
        /// empty string.
        /// </summary>
        private void UpdateFieldIndex(spManualASNFieldConfigurationFetchByCustomerID_Result fieldConfiguration, spManualASNPreUploadFetchByUserFileID_Result actualRow)
        {
            //set the index
            var props = typeof(spManualASNPreUploadFetchByUserFileID_Result).GetProperties().AsParallel()
                        .Select(p => new { p, val = ((p.GetValue(actualRow, null) ?? "").ToString().ToUpper()) })
                        .Where(a => a.val == fieldConfiguration.fdFieldCode.ToUpper())
                        .Select(a => new { index = a.p.Name.Substring(9, 1).To<int>(), name = a.p.Name })
                        .FirstOrDefault();

            // No matching header cell leaves the index at 0, which GetFieldValue reads as "no
            // column" and answers with an empty string.
            fieldConfiguration.fdFieldDefaultUploadIndex = props == null ? 0 : props.index;
        }

        /// <summary>
        /// Returns the number of data rows in the file, counting those skipped or failed, because
        /// row failures are recorded per row rather than thrown. It throws when the file has no
        /// customer, and First below throws when the file has no staged rows.
        /// </summary>
        public async Task<int> ProcessFileAsync(int fileID, int manufacturerID)
        {
            int customerID = 0;
            int userID = 0;
            // Staged rows are read before the file's customer is checked, so the header row is
            // available for mapping as soon as the customer is known.
            List<spManualASNPreUploadFetchByUserFileID_Result> recordsToProcess = FetchPreUploadByUserFileID(fileID);
            using (var fvs = new RALDERIAEntities())
            {
                spManualASNUserFileFetchByFileID_Result fileInfo = fvs.spManualASNUserFileFetchByFileID(fileID).FirstOrDefault();
                if (fileInfo != null)
                {
                    customerID = fileInfo.fdCustomerID;
                    userID = fileInfo.fdUserID;
                }
            }
            // A missing file record also leaves customerID at 0, so it lands here too.
            if(customerID == 0)
            {
                throw new Exception("No Customer Mapped to the File.");
            }
            // The mappings and default holds must be in place before any row is processed, since
            // every row task reads FileFields and DefaultHolds.
            PopulateUserFileFieldMapppings(recordsToProcess.First(), customerID);
            // The rows after the header run in parallel, and each one has its own transaction and
            // contexts. A row that fails records its own error and does not stop the others.
            var results = recordsToProcess.Skip(1).AsParallel().Select(stageRow => ProcessRowAsync(stageRow, customerID, userID, manufacturerID));



            // The parallel query is lazy; enumerating it here is what starts the row work, and the
            // wait ends once every row task has finished.
            await Task.WhenAll(results);

            // The file is stamped as processed even when some rows recorded errors.
            using (RALDERIAEntities fvs = new RALDERIAEntities())
            {
                int? upd = fvs.spManualASNUserFileUpdateProcessedDateByID(fileID, System.DateTime.Now).FirstOrDefault();
            }

            // The header row is not a vehicle record, so it is not counted.
            return recordsToProcess.Count() - 1;
        }

        /// <summary>
        /// Rows that already have a completion date are skipped. Running a file again therefore
        /// touches only rows that were never finished, such as those that failed earlier. Any
        /// exception, including a missing "VIN" mapping, is caught and stored on the staged row
        /// instead of being rethrown.
        /// </summary>
        private async Task ProcessRowAsync(spManualASNPreUploadFetchByUserFileID_Result stageRow, int customerID, int userID, int manufacturerID)
        {
            if (!stageRow.fdUploadProcessCompleteDate.HasValue)
            {
                try
                {
                    // All database work for one row sits in this scope. If the row throws before
                    // Complete, its vehicle save, events, holds and processed stamp are not
                    // committed by this scope.
                    using (MelsabexTxScope txscope = new MelsabexTxScope(System.Transactions.TransactionScopeOption.Required))
                    {
                        // These flags collect which kinds of change the row made, so
                        // AddVehicleEvent writes only the matching timeline events after the
                        // vehicle is saved.
                        bool logAllocationEvent = false;
                        bool logDealerEvent = false;
                        bool logRouteCode = false;

                        #region Vehicle
                        string vin = GetFieldValue(stageRow, "VIN");
                        // The VIN is the only field read without a ContainsKey check. A file whose
                        // header lacks "VIN" makes this lookup throw, and the row is marked with
                        // that error.
                        if (FileFields["VIN"].fdFieldMaxLength > 0 && vin.Length > FileFields["VIN"].fdFieldMaxLength)
                        {
                            throw new ValidationException("User Entered VIN Exceeds Configured Max Length");
                        }
                        VehicleUtil vehPro = new VehicleUtil(vin);

                        if (FileFields.ContainsKey("VINCOMMENTS"))
                        {
                            CheckRequiredAndFieldLengths(stageRow, "VINCOMMENTS");
                            string comments = "";
                            comments = GetFieldValue(stageRow, "VINCOMMENTS");

                            vehPro.Properties.Comment = comments;
                        }


                        // The dealer code is copied to the vehicle even when empty. A ship-to
                        // location is looked up below only for a non-empty code.
                        if (FileFields.ContainsKey("DEALERCODE"))
                        {
                            string dealerCode = "";
                            dealerCode = GetFieldValue(stageRow, "DEALERCODE");
                            CheckRequiredAndFieldLengths(stageRow, "DEALERCODE");


                            vehPro.Properties.DealerCode = dealerCode;
                            logDealerEvent = true;
                            logAllocationEvent = true;

                        }


                        int shipTOLocationID = 0;
                        //If the dealer code is specified on the file check to see if the dealership exists within FVSC.
                        using (RALDERIAEntities fvs = new RALDERIAEntities())
                        {
                            //If customer has dealercode in configuration and file provides it
                            if (FileFields.ContainsKey("DEALERCODE"))
                            {
                                // An empty dealer code skips the lookup, so the vehicle keeps no
                                // ship-to location from this field.
                                if(!string.IsNullOrEmpty(GetFieldValue(stageRow, "DEALERCODE")))
                                { 
                                    logAllocationEvent = true; //location was populated and to be set.  log it.
                                    var locationResult = fvs.spLocationFetchByDealerCodeManufacturerID((GetFieldValue(stageRow, "DEALERCODE")), manufacturerID).FirstOrDefault();
                                    if (locationResult == null)
                                    {
                                        throw new ValidationException("Dealer code does not exist for the manufacturer.");
                                    }

                                    // A location ID of 0 from the lookup is treated like an
                                    // unknown dealer code and fails the row.
                                    shipTOLocationID = locationResult.fdLocationID.To<int>();
                                    if (shipTOLocationID != 0)
                                    {
                                        vehPro.Properties.ShipToLocationID = shipTOLocationID;
                                    }
                                    else
                                    {
                                        throw new ValidationException("Invalid ShipToLocation.");
                                    }
                                    logDealerEvent = true; //dealercode was populated and to be set.  log it.
                                }

                            }

                            // When both DEALERCODE and SHIPTO are present with values, the SHIPTO
                            // lookup runs second, so its location replaces the one set from the
                            // dealer code.
                            if (FileFields.ContainsKey("SHIPTO"))
                            {
                                CheckRequiredAndFieldLengths(stageRow, "SHIPTO");
                                string shipToCode = GetFieldValue(stageRow, "SHIPTO");
                                // The allocation event is logged whenever the SHIPTO column
                                // exists, even if the cell is empty and no location is set.
                                logAllocationEvent = true;
                                if (!string.IsNullOrEmpty(shipToCode))
                                {
                                    var locationResultshipTO = fvs.spLocationFetchByDealerCodeManufacturerID(shipToCode, manufacturerID).FirstOrDefault();
                                    if (locationResultshipTO == null)
                                    {
                                        throw new ValidationException("Dealer code does not exist for the manufacturer.");
                                    }

                                    int shipTOLocationID2 = locationResultshipTO.fdLocationID.To<int>();
                                    if (shipTOLocationID2 != 0)
                                    {
                                        vehPro.Properties.ShipToLocationID = shipTOLocationID2;
                                    }
                                    else
                                    {
                                        throw new ValidationException("Invalid ShipToLocation.");
                                    }
                                }
                            }

                            // The origin route is stored only when non-empty, but its event is
                            // still logged when the column exists.
                            if (FileFields.ContainsKey("ORIGINROUTECODE"))
                            {
                                CheckRequiredAndFieldLengths(stageRow, "ORIGINROUTECODE");
                                string originRouteCode = GetFieldValue(stageRow, "ORIGINROUTECODE");
                                logRouteCode = true; //route was populated and to be set.  log it.
                                if (!string.IsNullOrEmpty(originRouteCode))
                                {
                                    vehPro.Properties.ManufacturerRouteCode2 = originRouteCode;
                                }
                            }

                            //format validation for destination routecode
                            //validation that Destination Route Code is valid for User and Origin Route Code Combination is mandatory

                            if (FileFields.ContainsKey("DESTROUTECODE"))
                            {
                                // The destination code is checked against the codes allowed for
                                // this customer, user and origin, ignoring case. For example,
                                // "abc" is accepted when the allowed list holds "ABC".
                                CheckRequiredAndFieldLengths(stageRow, "DESTROUTECODE");
                                string destRouteCode = GetFieldValue(stageRow, "DESTROUTECODE");
                                logRouteCode = true; //route was populated and to be set.  log it.

                              

                                // Only the presence of the origin column is checked here, not its
                                // value. An empty origin code is passed to the lookup as it is.
                                if (FileFields.ContainsKey("ORIGINROUTECODE"))

                                {
                                    //must have ORIGIN defined
                                    string originRouteCode = GetFieldValue(stageRow, "ORIGINROUTECODE");
                                    var routeLocation = fvs.spRouteLocationFetchDestinationCodesByCustomerIDUserIDOriginRouteCode(customerID, userID, originRouteCode).ToList();

                                    List<string> foundRouteLoc = routeLocation.Where(rl => string.Compare(rl.fdDestinationRouteCode, destRouteCode, ignoreCase: true) == 0).Select(rl => rl.fdDestinationRouteCode).ToList();
                                                                         
                                    if(foundRouteLoc.Count == 0)
                                    {
                                        throw new ValidationException("Invalid Manufacturer Destination Route Code");
                                    }

                                }
                                else
                                {
                                    throw new ValidationException("When Destination Routecode is specified, the Origin Route Code must also be present for validations.");
                                }

                                // The destination is validated even when empty, so an empty code
                                // must also appear in the allowed list for the row to pass.
                                if (!string.IsNullOrEmpty(destRouteCode))
                                {
                                    vehPro.Properties.ManufacturerRouteCode = destRouteCode;
                                }
                            }
        


                            // The vehicle is saved before the model code, events, holds and
                            // shipping instructions. Each of these needs the VehicleID that the
                            // save assigns.
                            vehPro.Properties.ManufacturerID = manufacturerID;
                            vehPro.Save(new EventLogItem(userID, 1, 0));

                            // A VehicleID still at 0 after saving means no record was created, and
                            // the row fails with the VIN in its message.
                            if (vehPro.Properties.VehicleID == 0)
                            {
                                throw new Exception("Vehicle was not saved.: " + vin);
                            }

                            if (FileFields.ContainsKey("VINMODEL"))
                            {
                                CheckRequiredAndFieldLengths(stageRow, "VINMODEL");
                                string VinModelcode = GetFieldValue(stageRow, "VINMODEL");

                                if (!string.IsNullOrEmpty(VinModelcode))
                                {
                                    vehPro.Properties.VINModelCode = VinModelcode;
                                    vehPro.UpdateVINModel();
                                }
                            }


                            // The returned ID is that of the last event AddVehicleEvent inserts,
                            // and each default hold below is attached to it.
                            int veEventID = AddVehicleEvent(vehPro.Properties.VehicleID, userID, vehPro.Properties.CurrentLocationID, logRouteCode, logDealerEvent, logAllocationEvent);



                            // The row is stamped as processed inside the scope. If anything later
                            // in the row throws, the stamp is not committed by this scope, and the
                            // row is tried again on a later run.
                            int? upd = fvs.spManualASNPreUploadUpdateProcessedDateByID(stageRow.fdManualASNPreUploadID, System.DateTime.Now).FirstOrDefault();

                            if (this.DefaultHolds != null)
                            {
                                foreach (var df in this.DefaultHolds)
                                {
                                    Melsabex.RALDERIA.EltaVik.BO.CS.VehicleHold.InsertVehicleHold(vehPro.Properties.VehicleID, veEventID, df.fdHoldCode, System.DateTime.Now);
                                }
                            }                            

                            // Shipping instructions are saved only if at least one of the DRIVER,
                            // EXCEPTIONCODE or DESTINATIONSTATES columns exists in the file.
                            VehicleShippingInstructions vsi = new VehicleShippingInstructions(vehPro.Properties.VehicleID);
                            bool saveVSI = false;


                            if (FileFields.ContainsKey("DRIVER"))
                            {
                                string driver = "";
                                driver = GetFieldValue(stageRow, "DRIVER");
                                CheckRequiredAndFieldLengths(stageRow, "DRIVER");
                                vsi.DriverName = driver;
                                saveVSI = true;
                            }


                            if (FileFields.ContainsKey("EXCEPTIONCODE"))
                            {
                                string excCode = "";
                                excCode = GetFieldValue(stageRow, "EXCEPTIONCODE");
                                CheckRequiredAndFieldLengths(stageRow, "EXCEPTIONCODE");
                                vsi.PreferredModeExceptionCode = excCode;
                                saveVSI = true;
                            }

                            if (FileFields.ContainsKey("DESTINATIONSTATES"))
                            {
                                string destStates = "";
                                destStates = GetFieldValue(stageRow, "DESTINATIONSTATES");
                                CheckRequiredAndFieldLengths(stageRow, "DESTINATIONSTATES");
                                vsi.DestinationStates = destStates;
                                saveVSI = true;
                            }

                            if (saveVSI)
                            {
                                vsi.Save(userID);
                            }

                        }
                        #endregion

                        txscope.Complete();
                    }                                                                                               
                }
                catch (Exception ex)
                {
                    string msg = "";
                    
                    // The error is written with a new context outside the row's scope, which has
                    // already been disposed, so the message is kept even though the row's own work
                    // was not completed.
                    using (RALDERIAEntities fvs = new RALDERIAEntities())
                    {
                        if (ex.InnerException != null)
                        {
                            // The message joins the exception text, its stack trace and the inner
                            // exception's message, in that order.
                            msg = ex.Message + ex.StackTrace + " INNER MESSAGE" + ex.InnerException.Message;
                        }
                        else
                        {
                            msg = ex.Message + ex.StackTrace;
                        }

                        int? upd = fvs.spManualASNPreUploadUpdateErrorMessage(stageRow.fdManualASNPreUploadID, msg).FirstOrDefault();
                    }                                      
                }
            }
        }

        /// <summary>
        /// Throws a ValidationException when a required field is blank, or when a value is longer
        /// than a positive configured maximum. A maximum of 0 or less means no length limit. For
        /// example, with a maximum of 10, an 11-character value fails.
        /// </summary>
        private void CheckRequiredAndFieldLengths(spManualASNPreUploadFetchByUserFileID_Result stageRow, string lookupKey)
        {
            string fieldValue = GetFieldValue(stageRow, lookupKey);

            // A null, empty or whitespace value fails only when the field is required.
            if((fieldValue == null || fieldValue.Trim() == "") && FileFields[lookupKey].fdRequired.To<bool>())
            {
                throw new ValidationException(FileFields[lookupKey].fdFieldName + " is Required due to customer configurations.");
            }

            // GetFieldValue never returns null, so Length is safe here even when the value is
            // empty and the field is optional.
            if (FileFields[lookupKey].fdFieldMaxLength > 0 && fieldValue.Length > FileFields[lookupKey].fdFieldMaxLength)
            {
                throw new ValidationException("User Entered " + FileFields[lookupKey].fdFieldName + " Exceeds Configured Max Length");
            }
        }

        /// <summary>
        /// Writes a timeline event for each kind of change the row made, then always writes an
        /// UpdateVehicleVIN event, and returns that final event's ID. For example, with logRoute
        /// alone set, it writes two route events, then the VIN event. Any failure is rethrown as a
        /// new exception carrying only the original message.
        /// </summary>
        private int AddVehicleEvent(int VehicleId, int userID, int? locationId, bool logRoute, bool logDealer, bool logAllocation)
        {
            // Add a "vehicle event" to our "timeline" 
            try
            {
                // A location ID of 0 is passed to the procedure as null.
                if (locationId == 0) locationId = null;

                using (RALDERIAEntities fvs = new RALDERIAEntities())
                {
                    decimal? vehicleEventID;
                    if (logAllocation)
                    {
                        vehicleEventID = fvs.spVehicleEventInsert_EF(VehicleId, EnumEvent.ReceiveVehicleFromFileUpload.To<int>(), userID, null, null, null, null,
                                                                   null, DateTime.Now, 1, null, locationId, null, null, null).FirstOrDefault();
                    }

                    if (logDealer)
                    {
                        vehicleEventID = fvs.spVehicleEventInsert_EF(VehicleId, EnumEvent.UploadVehicleDealerCode.To<int>(), userID, null, null, null, null, null, DateTime.Now, 1, null,
                                                locationId, null, null, null).FirstOrDefault();
                    }

                    // A route change logs both a destination and an origin route event, whichever
                    // of the two route columns the file carried.
                    if (logRoute)
                    {
                        vehicleEventID = fvs.spVehicleEventInsert_EF(VehicleId, EnumEvent.UploadVehicleDestRouteCode.To<int>(), userID, null, null, null, null, null, DateTime.Now, 1, null,
                                        locationId, null, null, null).FirstOrDefault();

                        vehicleEventID = fvs.spVehicleEventInsert_EF(VehicleId, EnumEvent.UploadVehicleOriginRouteCode.To<int>(), userID, null, null, null, null, null, DateTime.Now, 1, null,
                                        locationId, null, null, null).FirstOrDefault();
                    }

                    vehicleEventID = fvs.spVehicleEventInsert_EF(VehicleId, EnumEvent.UpdateVehicleVIN.To<int>(), userID, null, null, null, null, null, DateTime.Now, 1, null,
                                                locationId, null, null, null).FirstOrDefault();

                    return vehicleEventID.To<int>();
                }
            }
            catch (Exception e)
            {
                throw new Exception("AddVehicleEvent error: " + e.Message);
            }
        }

        /// <summary>
        /// Finds the staging column whose value matches fieldCode in the same way as
        /// UpdateFieldIndex, returning 0 when none matches; it returns the index instead of storing
        /// it.
        /// </summary>
        private int GetFieldIndex(spManualASNPreUploadFetchByUserFileID_Result stageRow, string fieldCode)
        {
            //set the index
            var props = typeof(spManualASNPreUploadFetchByUserFileID_Result).GetProperties().AsParallel()
                        .Select(p => new { p, val = ((p.GetValue(stageRow, null) ?? "").ToString().ToUpper()) })
                        .Where(a => a.val == fieldCode.ToUpper())
                        .Select(a => new { index = a.p.Name.Substring(9, 1).To<int>(), name = a.p.Name })
                        .FirstOrDefault();

            return props == null ? 0 : props.index;
        }

        /// <summary>
        /// Returns the cell for a mapped field, or an empty string when the field's index is 0. The
        /// fieldCode must be a key of FileFields, or the lookup throws KeyNotFoundException.
        /// </summary>
        private string GetFieldValue(spManualASNPreUploadFetchByUserFileID_Result stageRow, string fieldCode)
        {
            int i = FileFields[fieldCode].fdFieldDefaultUploadIndex;

            if (i != 0)
            {
                // Builds the property name from the mapped column number, so an index of 3 reads
                // fdUserCol3Value. GetValue returns null for an empty cell, which reads as an
                // empty string, as an unmapped field does.
                var v = (typeof(spManualASNPreUploadFetchByUserFileID_Result).GetProperty("fdUserCol" + i + "Value").GetValue(stageRow, null) ?? "").ToString();
                return v;
            }
            else
                return "";
        }


        //delete pending upload for file

        public static void DeletePendingByFileID(int FileID)
        {
            using (RALDERIAEntities entities = new RALDERIAEntities())
            {
                int recsDeleted = entities.spManualASNPreUploadDeleteByFileID(FileID).FirstOrDefault().To<int>();

                if (recsDeleted > 0)
                {
                    int recsfileDeleted = entities.spManualASNFileDeleteByFileID(FileID).FirstOrDefault().To<int>();
                }
            }
        }

    }
}

/*
 * Lets an authenticated service caller create, update, close and poll vehicle damage records,
 * attach or remove files, and append misc data or remarks to sets of records. The constructor
 * binds the caller's identity from the service security context into activeUser. Most operations
 * first check an operation-specific privilege on that user and then customer access to each record
 * they touch. The service operations open a log entry through createLogEntry and pass its ID to
 * writeExceptionDetailsToLog on each refusal or caught failure. Refusals return a GenericPayload
 * with a ReturnCode and message, while caught exceptions are logged and rethrown as faults built
 * by generateFault.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Transactions;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using System.IO;
using System.Net.Mail;
using Melsabex.Transactions;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.EltaVik.ICMS;

namespace ICMSInterfaceLib
{
    /// <summary>
    /// Each instance authenticates once, in its constructor, and keeps that user for its lifetime,
    /// so every privilege check in the methods below uses the identity that was current when the
    /// instance was built.
    /// </summary>
    public class ICMS : IICMS
    {
        /// <summary>
        /// Set by ConfigureUser during construction; the constructor throws if it cannot be set, so
        /// the methods below dereference it without a null check.
        /// </summary>
        UserData activeUser = null;
        /// <summary>
        /// Extensions accepted by addAttachment, compared after the leading dot is trimmed;
        /// Contains on a string array is an exact, case-sensitive match, so an upper-case extension
        /// such as "PDF" is not in this list.
        /// </summary>
        String[] validFileTypes = new string[] { "jpg", "jpeg", "png", "gif" , "tif", "tiff", "pdf", "xls", "doc" };


        /// <summary>
        /// Event source ID that closeRecord passes to DVOVehicle.Close.
        /// </summary>
        const int DVO_MAINTENANCE_EVENT_SOURCE_ID = 19;
        /// <summary>
        /// Upper bound in bytes on an uploaded attachment; the check uses a strict greater-than, so
        /// a file of exactly 6,000,000 bytes is accepted and one of 6,000,001 is refused.
        /// </summary>
        const int MAX_LENGTH = 6000000;
        /// <summary>
        /// Default Constructor
        /// </summary>
        public ICMS()
        {
            // If the current security context identity is not authenticated, construction fails
            // with a FaultException and no operation on this instance can run.
            if (!this.ConfigureUser())
                throw new System.ServiceModel.FaultException("User could not be configured. Authentication failed.");
        }

        /// <summary>
        /// Returns true when any child location of LocationID has a repairing dealer name equal to
        /// RepairingDealer, using ordinal string equality, and false otherwise, including when
        /// there are no child rows. A null RepairingDealer matches a row whose dealer name is
        /// DBNull, because Field&lt;string&gt; yields null for it. No privilege check or log entry
        /// is made here.
        /// </summary>
        public bool RepairingDealerIsValid(int LocationID, string RepairingDealer)
        {
            System.Data.DataSet ds;
            // The select runs inside a required transaction scope that is completed at once; the
            // DataSet is fully filled before the scope is disposed, so its rows stay usable after
            // it.
            using (Melsabex.Transactions.TxScope Tx = new Melsabex.Transactions.TxScope(TransactionScopeOption.Required))
            {
                ds = (System.Data.DataSet)Melsabex.RALDERIA.DA.DVOLocation.SelectChildLocations(LocationID, ResultSetType: Melsabex.RALDERIA.DA.ResultSetType.DataSet);
                Tx.Complete();
            }
            // Only the first table of the DataSet is searched, and the loop returns at the first
            // match.
            foreach (System.Data.DataRow dr in ds.Tables[0].Rows)
                if (System.Data.DataRowExtensions.Field<string>(dr, "fdRepairingDealerName") == RepairingDealer) return true;
            return false;
        }


        /// <summary>
        /// Returns true at once if a user is already set. Otherwise it reads the primary identity
        /// of the current service security context: an authenticated identity's name builds the
        /// UserData and true is returned, while an unauthenticated one leaves activeUser null and
        /// returns false. ServiceSecurityContext.Current is dereferenced directly, so a security
        /// context must exist when this runs.
        /// </summary>
        private bool ConfigureUser()
        {
            if (activeUser == null)
                if (System.ServiceModel.ServiceSecurityContext.Current.PrimaryIdentity.IsAuthenticated)
                {
                    activeUser = new UserData(System.ServiceModel.ServiceSecurityContext.Current.PrimaryIdentity.Name);
                    return true;
                }
                else
                    return false;
            else
                return true;
        }

        /// <summary>
        /// Wraps the caught exception in an ExceptionDetail, so the fault carries that exception's
        /// type, message and stack trace, with message as the fault reason text.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.AggressiveInlining)]
        private System.ServiceModel.FaultException<System.ServiceModel.ExceptionDetail> generateFault(String message, Exception innerException)
        {
            return new System.ServiceModel.FaultException<System.ServiceModel.ExceptionDetail>(new System.ServiceModel.ExceptionDetail(innerException), message);
        }

        /// <summary>
        /// Builds one "name : value" line per parameter of the given method, pairing parameters and
        /// args by position, and stores the text with the method name through the log procedure,
        /// returning the new log ID. Callers pass MethodBase.GetCurrentMethod() and an array in
        /// declared parameter order. A count mismatch or any exception gives -1, so a logging
        /// problem never stops the operation that called it.
        /// </summary>
        public int createLogEntry(System.Reflection.MethodBase method, object[] args)
        {
            try
            {
                using (Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities db = new Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities())
                {
                    System.Reflection.ParameterInfo[] param = method.GetParameters();
                    // The counts must match because names and values are paired by index; if they
                    // differ, no entry is written and -1 is returned.
                    if (param.Length == args.Length)
                    {
                        int length = param.Length;
                        string messageParameters = "";
                        // Example: for echo("hi") the text is "strEcho : hi\n"; a null argument is
                        // written as "<NULL>" and a whitespace-only string as "<EMPTY>".
                        for (int i = 0; i < length; i++)
                            if (args[i] == null)
                                messageParameters = messageParameters + param[i].Name + " : <NULL>\n";
                            else
                                if (args[i].GetType() == typeof(int[]))
                                    messageParameters = messageParameters + param[i].Name + " : " + string.Join<int>(",", ((int[])args[i]).ToArray());
                                else
                                {
                                    // Every other value uses ToString, so addAttachment's byte
                                    // array is logged as its type name, not its contents, and
                                    // nullable dates use the current culture's format.
                                    string argumentValue = args[i].ToString();
                                    if (string.IsNullOrWhiteSpace(argumentValue)) argumentValue = "<EMPTY>";
                                    messageParameters = messageParameters + param[i].Name + " : " + argumentValue + "\n";
                                }

                        // The procedure's single result is the new log ID; Single throws on no
                        // rows or several, and .Value throws on a null result, both ending in the
                        // catch below as -1.
                        return (int)db.dvo_spICMSCreateLogEntry(method.Name, messageParameters).Single().Value;
                    }
                }
            }
            catch (Exception ex)
            {
                //Do nothing
            }
            // Reached on a count mismatch or on any exception; the cause is not reported anywhere.
            return -1;
        }

        /// <summary>
        /// Adds an error message to log entry logID and, when ex is given, that exception's message
        /// and stack trace plus those of its direct inner exception. Missing parts are stored as
        /// empty strings, and a null ErrorMessage as an empty string. Any failure is swallowed, so
        /// this can be called on refusal paths and inside catch blocks without replacing the
        /// original outcome. logID may be -1 when createLogEntry failed and is passed through
        /// unchanged.
        /// </summary>
        public void writeExceptionDetailsToLog(int logID, string ErrorMessage, Exception ex)
        {
            try
            {
                using (Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities db = new Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities())
                {
                    string ExceptionMessage = "";
                    string ExceptionStackTrace = "";
                    string InnerExceptionMessage = "";
                    string InnerExceptionStackTrace = "";
                    // Only one level of inner exception is recorded; causes nested deeper are not
                    // stored.
                    if (ex != null)
                    {
                        ExceptionMessage = ex.Message;
                        ExceptionStackTrace = ex.StackTrace;
                        if (ex.InnerException != null)
                        {
                            InnerExceptionMessage = ex.InnerException.Message;
                            InnerExceptionStackTrace = ex.InnerException.StackTrace;
                        }
                    }
                    db.dvo_spICMSPopulateLogEntryException(logID, ErrorMessage ?? "", ExceptionMessage, ExceptionStackTrace, InnerExceptionMessage, InnerExceptionStackTrace);
                }
            }
            catch (Exception logEx)
            {
                //Do nothing
            }
        }

        /// <summary>
        /// Stores an uploaded file on disk and links it to the vehicle record, returning the new
        /// file path ID. The checks run in order: operation privilege, loading the record, customer
        /// privilege, record existence, extension and size; the first to fail returns its
        /// ReturnCode and nothing is written. Exceptions during the checks or the save are logged
        /// and rethrown as faults.
        /// </summary>
        public GenericPayload<int> addAttachment(int DVOVehicleID, string fileName, byte[] data, string description = "")
        {
            //Create Log Entry
            int logID = createLogEntry(System.Reflection.MethodBase.GetCurrentMethod(), new object[] { DVOVehicleID, fileName, data, description });

            // The privilege is checked before the record is read from the database.
            if (!activeUser.HasPrivilege(UserData.UserPrivileges.FVS_ICWS_AddAttachment))
            {
                writeExceptionDetailsToLog(logID, "File upload was denied because the user does not have the required privileges to call addAttachment.", null);
                return new GenericPayload<int> { Status = ReturnCode.USER_DOES_NOT_HAVE_PRIVILEGE, Message = "File upload was denied because the user does not have the required privileges to call addAttachment." };
            }

            VinData vehicle = new VinData();
            string extension = "";
            try
            {
                // A missing record is detected below through a DVOVehicleID of -1.
                vehicle.loadVin(DVOVehicleID);
                if (!activeUser.HasCustomerPrivilege(vehicle.CustomerID))
                {
                    writeExceptionDetailsToLog(logID, "The current user does not have access to this record due to its customer privilege level. TestedID:" + vehicle.CustomerID, null);
                    return new GenericPayload<int> { Status = ReturnCode.USER_DOES_NOT_HAVE_CUSTOMER_PERMISSION, Message = "The current user does not have access to this record due to its customer privilege level. TestedID:" + vehicle.CustomerID };
                }

                if (vehicle.DVOVehicleID == -1)
                {
                    writeExceptionDetailsToLog(logID, "File upload was denied because the specified record was not found. Please recheck the DVOVehicleID and try again.", null);
                    return new GenericPayload<int> { Status = ReturnCode.COULD_NOT_LOCATE_RECORD, Message = "File upload was denied because the specified record was not found. Please recheck the DVOVehicleID and try again." };
                }

                //Check for file type.  If invalid, don't accept file upload
                extension = System.IO.Path.GetExtension(fileName).Trim(new char[] { '.' });
                if (!validFileTypes.Contains(extension))
                {
                    writeExceptionDetailsToLog(logID, "File upload was denied because of filetype.  Valid items are:" + string.Join(", ", validFileTypes), null);
                    return new GenericPayload<int> { Status = ReturnCode.INVALID_FILE_EXTENSION, Message = "File upload was denied because of filetype.  Valid items are:" + string.Join(", ", validFileTypes) };
                }

                //Check file size.  If greater than 6000000, don't accept file upload
                if (data.Length > MAX_LENGTH)
                {
                    writeExceptionDetailsToLog(logID, "File upload was denied because of its size(" + data.Length.ToString() + ").  Valid size is " + MAX_LENGTH, null);
                    return new GenericPayload<int> { Status = ReturnCode.FILE_TOO_LARGE_FOR_UPLOAD, Message = "File upload was denied because of its size(" + data.Length.ToString() + ").  Valid size is " + MAX_LENGTH };
                }
            }
            catch (Exception loadVINEx)
            {
                // Any exception from loading or checking, such as a null fileName at the extension
                // step or a null data array at the size test, is logged and turned into a fault,
                // so these cases never return a payload.
                writeExceptionDetailsToLog(logID, "Problem loading VIN", loadVINEx);
                throw generateFault("Filetype defined multiple times on server", loadVINEx);
            }
            // Second stage: allocate a file path record, write the bytes and link the path to the
            // vehicle inside one transaction, so the path and link rows commit together or not at
            // all.
            try
            {
                // Declared outside the scope so the committed ID can still be returned after the
                // scope is disposed.
                int filePathID = 0;
                // The file is written to disk inside the transaction, but a rollback does not
                // remove the file from disk, so it is deleted here when the link insert fails.
                using (Melsabex.Transactions.TxScope Tx = new Melsabex.Transactions.TxScope(TransactionScopeOption.Required))
                {
                    //Select new filePathID
                    System.Collections.Hashtable recordSet = Melsabex.EnterpriseOptions.DA.FilePath.FilePathFetchNew(activeUser.UserID, extension);
                    // FilePathFetchNew returns its output parameters in a Hashtable: @FileName is
                    // the full target path on disk and @FilePathID is the ID returned to the
                    // caller.
                    string path = recordSet["@FileName"].ToString();
                    filePathID = (int)recordSet["@FilePathID"];
                    String DirectoryName = System.IO.Path.GetDirectoryName(path);
                    // The target folder is created on demand; CreateDirectory also creates any
                    // missing parent folders.
                    if (!Directory.Exists(DirectoryName))
                    {
                        Directory.CreateDirectory(DirectoryName);
                    }

                    // WriteAllBytes overwrites any file already at that path.
                    System.IO.File.WriteAllBytes(path, data);
                    try
                    {
                        Melsabex.RALDERIA.DA.DVOVehicleFilePath.Insert(vehicle.DVOVehicleID, filePathID, description);
                    }
                    catch
                    {
                        // throw; rethrows the original exception, so the outer catch logs it and
                        // the scope is disposed without Complete, rolling back the new path record
                        // as well.
                        System.IO.File.Delete(path);
                        throw;
                    }
                    // Only reached after both the file write and the link insert have succeeded.
                    Tx.Complete();
                }
                // This filePathID is the value deleteAttachment later accepts as intAttachmentID,
                // since that method looks the link up by record ID and file path ID.
                return new GenericPayload<int> { Status = ReturnCode.OK, Value = filePathID };
            }

            catch (Exception ex)
            {
                writeExceptionDetailsToLog(logID, "Filetype defined multiple times on server", ex);
                throw generateFault("Filetype defined multiple times on server",ex);
            }
        }

        /// <summary>
        /// Applies the same misc field values to every record in dvoVehicleIDs through a single
        /// procedure call. Validation is all-or-nothing: if any record is outside the user's
        /// customer scope or missing, nothing is written and the message lists the offending IDs. A
        /// null dvoVehicleIDs throws at the Select below, outside any try, so it propagates as a
        /// plain exception. An empty array passes both checks and reaches the procedure as an empty
        /// list.
        /// </summary>
        public GenericPayload<bool> updateMiscData(string postRepairSignOffPerson, DateTime? repairsCompletedDate, DateTime? initialInspectionRequested, string repairInspectionNotes, string DamageDescriptionApparentCause, string RailRampCode, int[] dvoVehicleIDs)
        {
            //Create Log Entry
            int logID = createLogEntry(System.Reflection.MethodBase.GetCurrentMethod(), new object[] { postRepairSignOffPerson, repairsCompletedDate, initialInspectionRequested, repairInspectionNotes, DamageDescriptionApparentCause, RailRampCode, dvoVehicleIDs});

            if (!activeUser.HasPrivilege(UserData.UserPrivileges.FVS_ICWS_AddUpdateMiscData))
            {
                writeExceptionDetailsToLog(logID, "Misc data update was denied because the user does not have the required privileges to call updateMiscData.", null);
                return new GenericPayload<bool> { Status = ReturnCode.USER_DOES_NOT_HAVE_PRIVILEGE, Message = "Misc data update was denied because the user does not have the required privileges to call updateMiscData." };
            }

            // Each requested ID is loaded into its own VinData, one load per ID, before any check
            // is made.
            List<VinData> dvoVehicles = dvoVehicleIDs.Select(i => new VinData(i)).ToList();
            // Collects the loaded ID of every record whose customer the current user cannot
            // access; a single one refuses the whole call.
            List<int> deniedIDs = dvoVehicles.Where(v => !activeUser.HasCustomerPrivilege(v.CustomerID)).Select(v => v.DVOVehicleID).ToList();
            if (deniedIDs.Count > 0)
            {
                writeExceptionDetailsToLog(logID, "The current user does not have access to the following records due to their customer privilege level. TestedID:" + string.Join(", ",deniedIDs) + ". No records were changed.", null);
                return new GenericPayload<bool> { Status = ReturnCode.USER_DOES_NOT_HAVE_CUSTOMER_PERMISSION, Message = "The current user does not have access to the following records due to their customer privilege level. TestedID:" + string.Join(", ", deniedIDs) + ". No records were changed.",Value=false };
            }

            // Reached only when every record passed the customer check; a DVOVehicleID of -1 marks
            // a record that did not load.
            if (dvoVehicles.Where(v => v.DVOVehicleID == -1).Count() > 0)
            {
                // Lists the requested IDs for which no loaded record carries the same ID. Example:
                // requesting 5 and 9 where 9 loaded as -1 leaves loaded IDs {5, -1}, so only "9"
                // is listed.
                string csv = string.Join(", ", dvoVehicleIDs.Where(id => dvoVehicles.Where(v => v.DVOVehicleID == id).Count() == 0));
                writeExceptionDetailsToLog(logID, "The following records were not found: " + csv + ". No records were changed.", null);
                return new GenericPayload<bool> { Status = ReturnCode.COULD_NOT_LOCATE_RECORD, Message = "The following records were not found: " + csv + ". No records were changed.", Value = false };
            }
            else //save data
            {
                // ListToXML turns the ID list into XML so that one procedure call updates every
                // record at once.
                using (Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities db = new Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities())
                {
                    try
                    {
                        // only allow updates if all requested vins are valid
                        //we have already checked for invalid vins before this point

                        int sprocReturn = db.dvo_spUpdateMiscDataOnDVOVehiclesInIDList(ICMSUtilities.ListToXML(dvoVehicleIDs.ToList()), postRepairSignOffPerson, repairsCompletedDate, initialInspectionRequested, repairInspectionNotes, DamageDescriptionApparentCause, RailRampCode).FirstOrDefault() ?? 0;
                        // The procedure's first result, or 0 when it returns null or no rows, is
                        // its status; only a negative value counts as failure, and the reply does
                        // not say which record caused it.
                        if (sprocReturn < 0)
                        {
                            writeExceptionDetailsToLog(logID, "The updateMiscData stored procedure was unable to update the requested dvoVehicles", null);
                            return new GenericPayload<bool> { Status = ReturnCode.ERROR_RETURNED_FROM_SQL, Message = "The updateMiscData stored procedure was unable to update the requested dvoVehicles" };
                        }
                        return new GenericPayload<bool> { Status = ReturnCode.OK, Value = true };
                    }
                    catch (Exception ex)
                    {
                        // Exceptions from the procedure are logged and rethrown as faults; the
                        // using block disposes the context on both paths.
                        writeExceptionDetailsToLog(logID, "Failed to update misc information in database.", ex);
                        throw generateFault("Failed to update misc information in database.", ex);
                    }

                }
            }
        }


        /// <summary>
        /// Rewrites an existing damage record with the caller's category, estimates, dates,
        /// repairing dealer, ramp, VIN and cause, passing every other field back as currently
        /// stored. The record is matched through dvo_spGetDVOVehicleMatch on the DVO vehicle ID,
        /// the vehicle ID found for the VIN and the external GUID, and the save targets the matched
        /// ID. Customer access is checked both on the stored record and on the customer named in
        /// the call. Any exception is logged and rethrown as a fault.
        /// </summary>
        public GenericPayload<bool> updateRecord(
            [Melsabex.RALDERIA.WebService.WSDL.WsdlParamOrReturnDocumentation("Identifier for dvo vehicle record")] int DVOVehicleID,
            [Melsabex.RALDERIA.WebService.WSDL.WsdlParamOrReturnDocumentation("Category: A,B,C,D,F")] string DamageCategory,
            [Melsabex.RALDERIA.WebService.WSDL.WsdlParamOrReturnDocumentation("Name of authorizor")] string RepairsAuthorizedBy,
            [Melsabex.RALDERIA.WebService.WSDL.WsdlParamOrReturnDocumentation("Date of inspection")] DateTime? InspectedDate,
            [Melsabex.RALDERIA.WebService.WSDL.WsdlParamOrReturnDocumentation("Initial total damage estimate")] double InitialTotalEstimate,
            [Melsabex.RALDERIA.WebService.WSDL.WsdlParamOrReturnDocumentation("Initial disclosable damage estimate")] double InitialDisclosableDamage,
            [Melsabex.RALDERIA.WebService.WSDL.WsdlParamOrReturnDocumentation("Repairing dealer")] string MelsabexSplc,
            [Melsabex.RALDERIA.WebService.WSDL.WsdlParamOrReturnDocumentation("Rail Ramp Code")] string RailRampCode,
            [Melsabex.RALDERIA.WebService.WSDL.WsdlParamOrReturnDocumentation("VIN")] string VIN,
            [Melsabex.RALDERIA.WebService.WSDL.WsdlParamOrReturnDocumentation("Date of Loss")] DateTime? DateOfLoss,
            [Melsabex.RALDERIA.WebService.WSDL.WsdlParamOrReturnDocumentation("Description of apparent cause of damage")] string DamageDescriptionApparentCause,
            [Melsabex.RALDERIA.WebService.WSDL.WsdlParamOrReturnDocumentation("Name of customer")] string CustomerName,
                [Melsabex.RALDERIA.WebService.WSDL.WsdlParamOrReturnDocumentation("External Assignment Guid")] Guid ExternalAssignmentGuid
            )
        {
            //Create Log Entry
            int logID = createLogEntry(System.Reflection.MethodBase.GetCurrentMethod(), new object[] { DVOVehicleID, DamageCategory, RepairsAuthorizedBy, InspectedDate, InitialTotalEstimate, InitialDisclosableDamage, MelsabexSplc, RailRampCode, VIN, DateOfLoss, DamageDescriptionApparentCause, CustomerName, ExternalAssignmentGuid });

            if (!activeUser.HasPrivilege(UserData.UserPrivileges.FVS_ICWS_UpdateVin))
            {
                writeExceptionDetailsToLog(logID, "Update was denied because the user does not have the required privileges to call update record.", null);
                return new GenericPayload<bool> { Value = false, Status = ReturnCode.USER_DOES_NOT_HAVE_PRIVILEGE, Message = "Update was denied because the user does not have the required privileges to call update record." };
            }

            try
            {
                VinData existingRecord = new VinData();
                existingRecord.loadVin(DVOVehicleID);
                // A record that did not load (ID -1) skips this stored-customer check; the match
                // lookup below then decides whether any record fits.
                if (existingRecord.DVOVehicleID != -1 && !activeUser.HasCustomerPrivilege(existingRecord.CustomerID))
                {
                    writeExceptionDetailsToLog(logID, "The current user does not have access to this record due to its customer privilege level. TestedID:" + existingRecord.CustomerID, null);
                    return new GenericPayload<bool> { Value = false, Status = ReturnCode.USER_DOES_NOT_HAVE_CUSTOMER_PERMISSION, Message = "The current user does not have access to this record due to its customer privilege level. TestedID:" + existingRecord.CustomerID };
                }

                using (Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities dbEntity = new Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities())
                {
                    dvo_spGetCustomerByName_Result customer = dbEntity.dvo_spGetCustomerByName(CustomerName).SingleOrDefault();
                    // Single requires exactly one vehicle row for the VIN; none or several throw
                    // and end as a fault through the outer catch.
                    Melsabex.RALDERIA.EltaVik.Entity.dbo_spGetVehicleRecordByVIN_Result vehicle = dbEntity.dbo_spGetVehicleRecordByVIN(VIN).Single();

                    // check if customer has correct privsiliges for customer
                    if (!activeUser.HasCustomerPrivilege(customer.fdCustomerID))
                    {
                        writeExceptionDetailsToLog(logID, "Update was denied because the user does not have the required privileges to update record for specified customer.", null);
                        return new GenericPayload<bool> { Value = false, Status = ReturnCode.USER_DOES_NOT_HAVE_CUSTOMER_PERMISSION, Message = "Update was denied because the user does not have the required privileges to update record for specified customer." };
                    }


                    //find if a dvo veihcle exist with the passed in external GUID
                    dvo_spGetDVOVehicleMatch_Result dvoMatch = dbEntity.dvo_spGetDVOVehicleMatch(DVOVehicleID, vehicle.fdVehicleID, ExternalAssignmentGuid).SingleOrDefault();
                    // A null match means no record fits the given ID, the VIN's vehicle and the
                    // GUID together, so nothing is changed.
                    if (dvoMatch == null)
                    {
                        writeExceptionDetailsToLog(logID, "Could not locate vehicle record with provided information.", null);
                        return new GenericPayload<bool> { Value = false, Status = ReturnCode.COULD_NOT_LOCATE_RECORD, Message = "Could not locate vehicle record with provided information." };

                    }

                    dbo_spGetCustomerLocationFromCustomerIDAndRampCode_Result location = dbEntity.dbo_spGetCustomerLocationFromCustomerIDAndRampCode(customer.fdCustomerID, RailRampCode).SingleOrDefault();
                    // The ramp location is resolved from the customer and ramp code; with no match
                    // the call returns ERROR_RETURNED_FROM_SQL without saving.
                    if (location == null)
                    {
                        writeExceptionDetailsToLog(logID, "Unable to determine location information from ramp code", null);
                        return new GenericPayload<bool> { Value = false, Status = ReturnCode.ERROR_RETURNED_FROM_SQL, Message = "Unable to determine location information from ramp code" };
                    }

                    Melsabex.RALDERIA.BO.DVOVehicle dvoVehicle = new Melsabex.RALDERIA.BO.DVOVehicle();
                    // Update the tracking info
                    dvoMatch.fdRampLocationID = location.fdLocationID;
                    // The new fdRampLocationID on dvoMatch is passed to Save below as its location
                    // argument. The fetch of the current row and the save run in one required
                    // transaction.
                    using (Melsabex.Transactions.TxScope Tx = new Melsabex.Transactions.TxScope(TransactionScopeOption.Required))
                    {
                        // The current row is read through a data reader so that each field the
                        // caller does not supply can be passed back to Save unchanged.
                        System.Data.SqlClient.SqlDataReader record = (System.Data.SqlClient.SqlDataReader)Melsabex.RALDERIA.DA.DVOVehicle.Fetch(DVOVehicleID, Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader);

                        // Single requires exactly one location for the SPLC; its country picks the
                        // currency below, and a second lookup of the same SPLC inside the Save
                        // call supplies the repairing dealer location.
                        Melsabex.RALDERIA.EltaVik.Entity.dbo_spGetLocationByMelsabexSPLC_Result loc = dbEntity.dbo_spGetLocationByMelsabexSPLC(MelsabexSplc).Single();

                        // The country ID picks the currency code looked up: 226 uses USD, 37 uses
                        // CAD and 137 uses MXN; any other country leaves currencyID at 0. It is
                        // used only where a stored currency column is null.
                        int currencyID = 0;
                        switch (loc.fdCountryID)
                        {
                            case 226:
                                currencyID = dbEntity.dbo_spCurrencySelectByCode("USD").Single().fdCurrencyID;
                                break;
                            case 37:
                                currencyID = dbEntity.dbo_spCurrencySelectByCode("CAD").Single().fdCurrencyID;
                                break;
                            case 137:
                                currencyID = dbEntity.dbo_spCurrencySelectByCode("MXN").Single().fdCurrencyID;
                                break;
                        }

                        // Four estimate strings for Save: initial total, initial disclosable
                        // value, supplemental total and supplemental disclosable value.
                        string initialTotalEst, initialDisDam, supTotalEst, supDisDam;
                        initialTotalEst = initialDisDam = supTotalEst = supDisDam = "";
                        //any change in initial total est and inital disclosable value are reported as supplemental in icws
                        //if there have been no supplemental values, just put the values in the inital totals

                        record.Read();
                        // Tests whether both stored initial values are null or blank together. If
                        // so this is the first estimate: the caller's pair becomes the initial
                        // values and the stored supplemental values are kept as they are.
                        if (string.IsNullOrWhiteSpace((ICMSUtilities.SafeGetObj(record, "fdInitialTotalEstimate") ?? "").ToString() + (ICMSUtilities.SafeGetObj(record, "fdInitialDisclosableValue") ?? "").ToString()))
                        {
                            initialTotalEst = InitialTotalEstimate.ToString();
                            initialDisDam = InitialDisclosableDamage.ToString();
                            supTotalEst = (ICMSUtilities.SafeGetObj(record, "fdSupplementalEstimate") ?? "").ToString();
                            supDisDam = (ICMSUtilities.SafeGetObj(record, "fdSupplementalDisclosableValue") ?? "").ToString();
                        }
                        else
                        {
                            // Stored initial values exist, and they are compared with the caller's
                            // as text. If either differs, the caller's pair becomes the
                            // supplemental estimate. Example: stored text "1000" and "200" with a
                            // caller sending 1500 and 200 gives initial 1000 and 200, supplemental
                            // 1500 and 200.
                            if ((ICMSUtilities.SafeGetObj(record, "fdInitialTotalEstimate") ?? "").ToString() != InitialTotalEstimate.ToString() || (ICMSUtilities.SafeGetObj(record, "fdInitialDisclosableValue") ?? "").ToString() != InitialDisclosableDamage.ToString())
                            {
                                supTotalEst = InitialTotalEstimate.ToString();
                                supDisDam = InitialDisclosableDamage.ToString();
                            }
                            else
                            {
                                // When both initial values match, the stored supplemental values
                                // are kept unchanged.
                                supTotalEst = (ICMSUtilities.SafeGetObj(record, "fdSupplementalEstimate") ?? "").ToString();
                                supDisDam = (ICMSUtilities.SafeGetObj(record, "fdSupplementalDisclosableValue") ?? "").ToString();
                            }
                            // In this branch the stored initial values are always carried forward,
                            // so an initial estimate that already exists is never overwritten.
                            initialTotalEst = (ICMSUtilities.SafeGetObj(record, "fdInitialTotalEstimate") ?? "").ToString();
                            initialDisDam = (ICMSUtilities.SafeGetObj(record, "fdInitialDisclosableValue") ?? "").ToString();
                        }


                        // Save receives every field of the record. The matched record supplies the
                        // ID and ramp location; the caller supplies category, cause, dealer
                        // location, loss and inspection dates, authorizer, VIN and the estimates
                        // worked out above; everything else comes from the fetched row. Null
                        // columns fall back to DateTime.MinValue, empty strings, false, 0, repair
                        // type 3 or the currencyID above. YardDamage becomes true only when the
                        // column holds "x", since null defaults to "o".
                        dvoVehicle.Save(
                             dvoMatch.fdDVOVehicleID,
                            dvoMatch.fdRampLocationID ?? 0,
                             (int)(ICMSUtilities.SafeGetObj(record, "fdVehicleID") ?? 0),
                             dbEntity.dvo_spGetDVOCategoryFromDamageCategory(DamageCategory).Single().fdCategoryID,
                             (int)(ICMSUtilities.SafeGetObj(record, "fdDVOStatusID") ?? 0),
                             (string)(ICMSUtilities.SafeGetObj(record, "fdRailCarNumber") ?? ""),
                             DamageDescriptionApparentCause,
                             (string)(ICMSUtilities.SafeGetObj(record, "fdApparentCause") ?? ""),
                             (bool)(ICMSUtilities.SafeGetObj(record, "fdDamageBeforeUnload") ?? false),
                             (string)(ICMSUtilities.SafeGetObj(record, "fdRailCarrierAcknowledge") ?? ""),
                             (bool)(ICMSUtilities.SafeGetObj(record, "fdDuring") ?? false),
                             (bool)(ICMSUtilities.SafeGetObj(record, "fdAfter") ?? false),
                             (ICMSUtilities.SafeGetObj(record, "YardDamage") ?? "o").ToString() == "x",
                             (string)(ICMSUtilities.SafeGetObj(record, "fdRampOperatorAcknowledge") ?? ""),
                            dbEntity.dbo_spGetLocationByMelsabexSPLC(MelsabexSplc).Single().fdLocationID,
                             (string)(ICMSUtilities.SafeGetObj(record, "fdRepairOrderNumber") ?? ""),
                             (string)(ICMSUtilities.SafeGetObj(record, "fdFormPerparedBy") ?? ""),
                             (string)(ICMSUtilities.SafeGetObj(record, "fdHaulawayProNumber") ?? ""),
                             (string)(ICMSUtilities.SafeGetObj(record, "fdManager") ?? ""),
                             DateOfLoss ?? DateTime.MinValue,
                             RepairsAuthorizedBy != null ? RepairsAuthorizedBy : "",
                             InspectedDate ?? DateTime.MinValue,
                             (DateTime)(ICMSUtilities.SafeGetObj(record, "fdVehicleForwardedToRepairDate") ?? DateTime.MinValue),
                             (DateTime)(ICMSUtilities.SafeGetObj(record, "fdRepairsCompletedDate") ?? DateTime.MinValue),
                             (DateTime)(ICMSUtilities.SafeGetObj(record, "fdReturnedToRampDate") ?? DateTime.MinValue),
                             (DateTime)(ICMSUtilities.SafeGetObj(record, "fdShippedDate") ?? DateTime.MinValue),
                             (string)(ICMSUtilities.SafeGetObj(record, "fdCopiesForwarded") ?? ""),
                             (string)(ICMSUtilities.SafeGetObj(record, "fdRemarks") ?? ""),
                             (int)(ICMSUtilities.SafeGetObj(record, "fdCarrier") ?? 0),
                             (string)(ICMSUtilities.SafeGetObj(record, "fdCarrierSignature") ?? ""),
                             (int)(ICMSUtilities.SafeGetObj(record, "fdRepairTypeID") ?? 3),
                             (string)(ICMSUtilities.SafeGetObj(record, "fdVehicleValue") ?? ""),
                             (DateTime)(ICMSUtilities.SafeGetObj(record, "fdAuctionSoldDate") ?? DateTime.MinValue),
                             (int)(ICMSUtilities.SafeGetObj(record, "fdAuctionSiteID") ?? 0),
                             initialTotalEst,
                             initialDisDam,
                             supTotalEst,
                             supDisDam,
                             (string)(ICMSUtilities.SafeGetObj(record, "fdRepairStatus") ?? ""),
                             (string)(ICMSUtilities.SafeGetObj(record, "fdRepairInspectionNotes") ?? ""),
                             (bool)(ICMSUtilities.SafeGetObj(record, "fdActofGod") ?? false),
                             VIN,
                             (int)(ICMSUtilities.SafeGetObj(record, "fdPreparedBy") ?? 0),
                             56,//RepairingDEalerType is always 56 for eod companies
                             (int)(ICMSUtilities.SafeGetObj(record, "fdCustomerID") ?? 0),
                             (DateTime)(ICMSUtilities.SafeGetObj(record, "fdTitleReceivedDate") ?? DateTime.MinValue),
                             (bool)(ICMSUtilities.SafeGetObj(record, "fdSupportsLossOfSaleClaim") ?? false),
                             (DateTime)(ICMSUtilities.SafeGetObj(record, "fdClosedDate") ?? DateTime.MinValue),
                             (int)(ICMSUtilities.SafeGetObj(record, "fdVehicleValueCurrencyID") ?? currencyID),
                             (int)(ICMSUtilities.SafeGetObj(record, "fdInitialTotalEstimateCurrencyID") ?? currencyID),
                             (int)(ICMSUtilities.SafeGetObj(record, "fdInitialDisclosableValueCurrencyID") ?? currencyID),
                             (int)(ICMSUtilities.SafeGetObj(record, "fdSupplementalEstimateCurrencyID") ?? currencyID),
                             (int)(ICMSUtilities.SafeGetObj(record, "fdSupplementalDisclosableValueCurrencyID") ?? currencyID),
                             -1//tracking id
                             );

                        // The reader is closed on this success path after Save has used all of its
                        // fields, and before the scope is completed.
                        record.Close();
                        Tx.Complete();
                    }

                    return new GenericPayload<bool> { Status = ReturnCode.OK, Value = true };
                }
            }
            catch (Exception ex)
            {
                // Lookup failures from Single, exceptions from Save and any others are logged here
                // with the original exception and rethrown as a fault.
                writeExceptionDetailsToLog(logID, "An exception occurred while attempting to update the record", ex);
                throw generateFault("An exception occurred while attempting to update the record", ex);
            }
        }

        /// <summary>
        /// Creates a new damage record for the VIN, first creating the vehicle itself when the VIN
        /// is unknown, and returns the record as reloaded. The steps are: resolve the customer and
        /// its manufacturer, check customer privilege, find or insert the vehicle, resolve ramp
        /// location, dealer location and currency, save, store the external GUID, then reload. The
        /// vehicle insert commits in its own transaction before the damage record is saved; the
        /// later steps run outside it.
        /// </summary>
        public GenericPayload<VinData> addRecord(
           [Melsabex.RALDERIA.WebService.WSDL.WsdlParamOrReturnDocumentation("Category: A,B,C,D,F")] string DamageCategory,
            [Melsabex.RALDERIA.WebService.WSDL.WsdlParamOrReturnDocumentation("Name of authorizor")] string RepairsAuthorizedBy,
           [Melsabex.RALDERIA.WebService.WSDL.WsdlParamOrReturnDocumentation("Date of inspection")] DateTime? InspectedDate,
            [Melsabex.RALDERIA.WebService.WSDL.WsdlParamOrReturnDocumentation("Initial total damage estimate")] double InitialTotalEstimate,
           [Melsabex.RALDERIA.WebService.WSDL.WsdlParamOrReturnDocumentation("Initial disclosable damage estimate")] double InitialDisclosableDamage,
            [Melsabex.RALDERIA.WebService.WSDL.WsdlParamOrReturnDocumentation("Melsabex SPLC - to find the repairing dealer")] string MelsabexSplc,
            [Melsabex.RALDERIA.WebService.WSDL.WsdlParamOrReturnDocumentation("Rail Ramp Code")] string RailRampCode,
           [Melsabex.RALDERIA.WebService.WSDL.WsdlParamOrReturnDocumentation("VIN")] string VIN,
            [Melsabex.RALDERIA.WebService.WSDL.WsdlParamOrReturnDocumentation("Date of Loss")] DateTime? DateOfLoss,
           [Melsabex.RALDERIA.WebService.WSDL.WsdlParamOrReturnDocumentation("Description of apparent cause of damage")] string DamageDescriptionApparentCause,
            [Melsabex.RALDERIA.WebService.WSDL.WsdlParamOrReturnDocumentation("Name of customer")] string CustomerName,
            [Melsabex.RALDERIA.WebService.WSDL.WsdlParamOrReturnDocumentation("External Assignment Guid")] Guid ExternalAssignmentGuid)
        {
            int logID = createLogEntry(System.Reflection.MethodBase.GetCurrentMethod(), new object[] { DamageCategory, RepairsAuthorizedBy, InspectedDate, InitialTotalEstimate, InitialDisclosableDamage, MelsabexSplc, RailRampCode, VIN, DateOfLoss, DamageDescriptionApparentCause, CustomerName, ExternalAssignmentGuid });

            if (!activeUser.HasPrivilege(UserData.UserPrivileges.FVS_ICWS_AddVin))
            {
                writeExceptionDetailsToLog(logID, "Update was denied because the user does not have the required privileges to call addRecord.", null);
                return new GenericPayload<VinData> { Status = ReturnCode.USER_DOES_NOT_HAVE_PRIVILEGE, Message = "Update was denied because the user does not have the required privileges to call addRecord." };
            }

            try
            {
                
                // Both variables are declared outside the first context so they stay available
                // after it is disposed.
                Melsabex.RALDERIA.EltaVik.Entity.dbo_spGetVehicleRecordByVIN_Result vehicle = null;
                dvo_spGetCustomerByName_Result customer = null;
                int manufacturerID = 0;
                using (RALDERIAEntities dbEntity = new RALDERIAEntities())
                {
                    //To find if there is an existing dealer then validate for customer privilege
                    customer = dbEntity.dvo_spGetCustomerByName(CustomerName).SingleOrDefault();
                    // The customer's manufacturer goes onto a newly created vehicle;
                    // SingleOrDefault over the selected IDs gives 0 when the customer has none,
                    // and throws if it has several.
                    manufacturerID = dbEntity.dbo_spGetManufacturerByCustomerID(customer.fdCustomerID, null).Select(m => m.fdManufacturerID).SingleOrDefault();
                    // check if customer has correct privsiliges for customer
                    if (!activeUser.HasCustomerPrivilege(customer.fdCustomerID))
                    {
                        writeExceptionDetailsToLog(logID, "Update was denied because the user does not have the required privileges to add record for specified customer.", null);
                        return new GenericPayload<VinData> { Status = ReturnCode.USER_DOES_NOT_HAVE_CUSTOMER_PERMISSION, Message = "Update was denied because the user does not have the required privileges to add record for specified customer." };
                    }

                    //Validate if the existing VIN Record exists
                     vehicle = dbEntity.dbo_spGetVehicleRecordByVIN(VIN).SingleOrDefault();
                }
                
                // vehicle is null when no row exists for the VIN, and in that case a vehicle is
                // created first.
                if (vehicle == null)//If the VIN does not exist, create one
                {
                    int vehicleID = 0;
                    // If the method returns early inside this scope, Complete is never called and
                    // any vehicle inserted in it is rolled back.
                    using (Melsabex.Transactions.TxScope Tx = new Melsabex.Transactions.TxScope(TransactionScopeOption.Required))
                    {
                        //Build the new vehicle information
                        Melsabex.RALDERIA.EltaVik.BO.Vehicle getVehicle = new Melsabex.RALDERIA.EltaVik.BO.Vehicle(VIN);
                        //If the VIN does not exist, then use the information from the web method to create it
                        if (getVehicle.Properties.VehicleID == 0)
                        {
                            // The Vehicle object built from the VIN reports ID 0 when no such
                            // vehicle exists; only then is one inserted, with the customer's
                            // manufacturer and default values for everything else.
                            getVehicle.Properties.ManufacturerID = manufacturerID;
                            vehicleID = getVehicle.Insert(VIN, 0, true, true, "", 0, "", "", "", "", "", "", 0, 0, "", "", "", DateTime.MinValue, 0, 0);
                            // The ID returned by Insert is stored back on the object so the next
                            // line reads the right ID in both cases.
                            getVehicle.Properties.SetVehicleID(vehicleID);
                        }
                        // Holds either the existing ID or Insert's result; any value below 1 is
                        // treated as an error code.
                        vehicleID = getVehicle.Properties.VehicleID;
                        //The web service call will not be allowed to create a new model, that is an internal function to support new vins being scanned in 
                        if (vehicleID < 1)
                        {
                            // VINModelInvalid differs from other insert failures only in the
                            // message; both return INVALID_PARAMETERS.
                            if (vehicleID == (int)Melsabex.RALDERIA.DA.ErrorCode.VINModelInvalid)
                            {
                                writeExceptionDetailsToLog(logID, "Invalid VIN Model.", null);
                                return new GenericPayload<VinData> { Status = ReturnCode.INVALID_PARAMETERS, Message = "Invalid VIN Model."};
                            }
                            writeExceptionDetailsToLog(logID, "Invalid VIN.", null);
                            return new GenericPayload<VinData> { Status = ReturnCode.INVALID_PARAMETERS, Message = "Invalid VIN." };
                        }

                        Tx.Complete();
                    }
                }

                // For a newly created vehicle, Single here needs exactly one row for the VIN, read
                // in a new context after the insert transaction completed.
                using (RALDERIAEntities dbEntity = new RALDERIAEntities())
                {
                    //If the VIN is new, we need to get the record, else the VIN was already in the vehicle table
                    if (vehicle == null)
                        vehicle = dbEntity.dbo_spGetVehicleRecordByVIN(VIN).Single();

                    dbo_spGetCustomerLocationFromCustomerIDAndRampCode_Result location = dbEntity.dbo_spGetCustomerLocationFromCustomerIDAndRampCode(customer.fdCustomerID, RailRampCode).SingleOrDefault();
                    // An unknown customer and ramp code pair returns ERROR_RETURNED_FROM_SQL at
                    // this point, even if a vehicle was already created above.
                    if (location == null)
                    {
                        writeExceptionDetailsToLog(logID, "Unable to determine location information from ramp code", null);
                        return new GenericPayload<VinData> { Status = ReturnCode.ERROR_RETURNED_FROM_SQL, Message = "Unable to determine location information from ramp code" };
                    }
                    Melsabex.RALDERIA.EltaVik.Entity.dbo_spGetLocationByMelsabexSPLC_Result loc = dbEntity.dbo_spGetLocationByMelsabexSPLC(MelsabexSplc).Single();
                    int currencyID = 0;
                    // The same country-to-currency choice as in updateRecord; all five currency
                    // fields of the new record take this one value.
                    switch (loc.fdCountryID)
                    {
                        case 226:
                            currencyID = dbEntity.dbo_spCurrencySelectByCode("USD").Single().fdCurrencyID;
                            break;
                        case 37:
                            currencyID = dbEntity.dbo_spCurrencySelectByCode("CAD").Single().fdCurrencyID;
                            break;
                        case 137:
                            currencyID = dbEntity.dbo_spCurrencySelectByCode("MXN").Single().fdCurrencyID;
                            break;
                    }
                   
                    Melsabex.RALDERIA.BO.DVOVehicle dvoVehicle = new Melsabex.RALDERIA.BO.DVOVehicle();
                    
                    // -1 is passed as the record ID and the returned value is used as the new
                    // record's ID. By the same argument positions as in updateRecord, the new
                    // record gets status ID 13, repair type 3, the caller's estimates as initial
                    // values with no supplemental values, the service user's name as form preparer
                    // and the user ID as preparer.
                    int dvoVehicleID = dvoVehicle.Save(
                        -1,
                        location.fdLocationID,
                        vehicle.fdVehicleID,
                        dbEntity.dvo_spGetDVOCategoryFromDamageCategory(DamageCategory).Single().fdCategoryID,
                        13,
                        null,
                       DamageDescriptionApparentCause,
                        "",
                        false,
                        null,
                        false,
                        false,
                        false,
                        null,
                        loc.fdLocationID,
                        null,
                        activeUser.UserName.ToString(),
                        null,
                        null,
                        DateOfLoss ?? DateTime.MinValue,
                        RepairsAuthorizedBy,
                        InspectedDate ?? DateTime.MinValue,
                        DateTime.MinValue,
                        DateTime.MinValue,
                        DateTime.MinValue,
                        DateTime.MinValue,
                        null,
                        null,
                        0,
                        null,
                        3,
                        null,
                        DateTime.MinValue,
                        0,
                        InitialTotalEstimate.ToString(),
                        InitialDisclosableDamage.ToString(),
                        null,
                        null,
                        null,
                        null,
                        false,
                        VIN,
                        activeUser.UserID,
                        56,//RepairingDealerType is always 56 for eod companies ,
                        customer.fdCustomerID,
                        DateTime.MinValue,
                        false,
                        DateTime.MinValue,
                        currencyID,
                        currencyID,
                        currencyID,
                        currencyID,
                        currencyID,
                        -1); //tracking id
                // The external GUID is stored by a separate procedure after Save; updateRecord
                // later matches records on this GUID.
                dbEntity.dvo_spUpdateDVOVehicleExternalAssignmentGuid(dvoVehicleID, ExternalAssignmentGuid);

                    VinData tracking = new VinData();
                    // Reloading by the new ID returns the record as stored, including IDs assigned
                    // by the database.
                    tracking.loadVin(dvoVehicleID);


                    return new GenericPayload<VinData> { Status = ReturnCode.OK, Value = tracking };
                }
            }
            catch (Exception ex)
            {
                writeExceptionDetailsToLog(logID, "An exception occurred while attempting to add the record", ex);
                throw generateFault("An exception occurred while attempting to add the record", ex);
            }
        }


        /// <summary>
        /// Closes one record through DVOVehicle.Close with its loaded vehicle and location IDs, the
        /// user ID, the server's local current time, the comment and
        /// DVO_MAINTENANCE_EVENT_SOURCE_ID. Exceptions from loading or closing are not caught here;
        /// they propagate as they are and no exception details are written to the log entry.
        /// </summary>
        public GenericPayload<bool> closeRecord(int intDVOVehicleID, string strComment = "")
        {
            //Create Log Entry
            int logID = createLogEntry(System.Reflection.MethodBase.GetCurrentMethod(), new object[] { intDVOVehicleID, strComment });

            if (!activeUser.HasPrivilege(UserData.UserPrivileges.FVS_ICWS_CloseVin))
            {
                writeExceptionDetailsToLog(logID, "Close was denied because the user does not have the required privileges to call closeVin.", null);
                return new GenericPayload<bool> { Status = ReturnCode.USER_DOES_NOT_HAVE_PRIVILEGE, Message = "Close was denied because the user does not have the required privileges to call closeVin." };
            }

            VinData vehicle = new VinData();
            vehicle.loadVin(intDVOVehicleID);
            if (!activeUser.HasCustomerPrivilege(vehicle.CustomerID))
            {
                writeExceptionDetailsToLog(logID, "The current user does not have access to this record due to its customer privilege level. TestedID:" + vehicle.CustomerID, null);
                return new GenericPayload<bool> { Status = ReturnCode.USER_DOES_NOT_HAVE_CUSTOMER_PERMISSION, Message = "The current user does not have access to this record due to its customer privilege level. TestedID:" + vehicle.CustomerID };
            }

            if (vehicle.DVOVehicleID == -1 || vehicle.DVOVehicleID == -1)
            {
                writeExceptionDetailsToLog(logID, "Close was denied because the specified record was not found. Please recheck the DVOVehicleID and try again.", null);
                return new GenericPayload<bool> { Value = false, Status = ReturnCode.COULD_NOT_LOCATE_RECORD, Message = "Close was denied because the specified record was not found. Please recheck the DVOVehicleID and try again." };
            }

            Melsabex.RALDERIA.BO.DVOVehicle dvoVehicle = new Melsabex.RALDERIA.BO.DVOVehicle();
            dvoVehicle.Close(vehicle.DVOVehicleID, vehicle.VehicleID, vehicle.VehicleLocationID, activeUser.UserID, System.DateTime.Now, strComment, DVO_MAINTENANCE_EVENT_SOURCE_ID);
            return new GenericPayload<bool> { Status = ReturnCode.OK, Value = true };
        }





        /// <summary>
        /// Removes the link between a record and one of its attachments after checking privilege,
        /// customer access, that the record and its vehicle loaded, and that the attachment is
        /// linked to that record. The pairing check means one record's ID cannot be used to remove
        /// another record's attachment.
        /// </summary>
        public GenericPayload<bool> deleteAttachment(int intDVOVehicleID, int intAttachmentID)
        {
            //Create Log Entry
            int logID = createLogEntry(System.Reflection.MethodBase.GetCurrentMethod(), new object[] { intDVOVehicleID, intAttachmentID });

            if (!activeUser.HasPrivilege(UserData.UserPrivileges.FVS_ICWS_DeleteAttachment))
            {
                writeExceptionDetailsToLog(logID, "Delete Attachment was denied because the user does not have the required privileges to call deleteAttachment.", null);
                return new GenericPayload<bool> { Status = ReturnCode.USER_DOES_NOT_HAVE_PRIVILEGE, Message = "Delete Attachment was denied because the user does not have the required privileges to call deleteAttachment." };
            }

            VinData vehicle = new VinData();
            vehicle.loadVin(intDVOVehicleID);
            if (!activeUser.HasCustomerPrivilege(vehicle.CustomerID))
            {
                writeExceptionDetailsToLog(logID, "The current user does not have access to this record due to its customer privilege level.", null);
                return new GenericPayload<bool> { Status = ReturnCode.USER_DOES_NOT_HAVE_CUSTOMER_PERMISSION, Message = "The current user does not have access to this record due to its customer privilege level." };
            }

            // A missing record ID or a missing vehicle ID each refuse the delete.
            if (vehicle.DVOVehicleID == -1 | vehicle.VehicleID == -1)
            {
                writeExceptionDetailsToLog(logID, "Delete attachment was denied because the specified record was not found.", null);
                return new GenericPayload<bool> { Value = false, Status = ReturnCode.COULD_NOT_LOCATE_RECORD, Message = "Delete attachment was denied because the specified record was not found." };
            }

            //Check to see if the specified record/attachment combination exists
            using (Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities db = new Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities())
            {
                // Counts rows linking this record to the given file path ID; zero means the
                // attachment is not linked to this record.
                if (db.dvo_spDVOVehicleFilePathFetchByDVOVehicleIDAndFilePathID(vehicle.DVOVehicleID, intAttachmentID).Count() == 0)
                {
                    writeExceptionDetailsToLog(logID, "Delete attachment was denied because the specified record/attachment combination was not found.", null);
                    return new GenericPayload<bool> { Value = false, Status = ReturnCode.COULD_NOT_LOCATE_RECORD, Message = "Delete attachment was denied because the specified record/attachment combination was not found."  };
                }

                Melsabex.RALDERIA.BO.DVOVehicleFilePath DVOVehicleFilePath = new Melsabex.RALDERIA.BO.DVOVehicleFilePath();
                // The delete commits only when Complete is reached; an exception here propagates
                // without a log entry.
                using(Melsabex.Transactions.TxScope Tx = new Melsabex.Transactions.TxScope(TransactionScopeOption.Required))
                {
                    DVOVehicleFilePath.Delete(vehicle.DVOVehicleID, intAttachmentID);
                    Tx.Complete();
                }
                return new GenericPayload<bool> { Status = ReturnCode.OK, Value = true };
            }

        }



        /// <summary>
        /// Returns the server's current local time in the current culture's format joined to the
        /// given text, such as "&lt;now&gt; : hello", when the caller holds the Echo privilege.
        /// </summary>
        public GenericPayload<string> echo(string strEcho)
        {
            //Create Log Entry
            int logID = createLogEntry(System.Reflection.MethodBase.GetCurrentMethod(), new object[] { strEcho });

            if (!activeUser.HasPrivilege(UserData.UserPrivileges.FVS_ICWS_Echo))
            {
                writeExceptionDetailsToLog(logID, "Echo was denied because the user does not have the required privileges to call echo.", null);
                return new GenericPayload<string> { Status = ReturnCode.USER_DOES_NOT_HAVE_PRIVILEGE, Message = "Echo was denied because the user does not have the required privileges to call echo." };
            }

           return new GenericPayload<string>() { Status = ReturnCode.OK, Value = DateTime.Now.ToString() + " : " + strEcho };

        }

        /// <summary>
        /// Returns the data of a dvo vehicle record
        /// </summary>
        /// <param name="intDVOVehicleID">identifier of the dvo vehicle record</param>
        /// <returns>the record data.</returns>
        public GenericPayload<VinData> pollRecord(int intDVOVehicleID)
        {
            //Create Log Entry
            int logID = createLogEntry(System.Reflection.MethodBase.GetCurrentMethod(), new object[] { intDVOVehicleID });

            if (!activeUser.HasPrivilege(UserData.UserPrivileges.FVS_ICWS_PollData))
            {
                writeExceptionDetailsToLog(logID, "Poll was denied because the user does not have the required privileges to call PollData.", null);
                return new GenericPayload<VinData> { Status = ReturnCode.USER_DOES_NOT_HAVE_PRIVILEGE, Message = "Poll was denied because the user does not have the required privileges to call PollData." };
            }

            // The customer check runs on whatever loadVin set, before the existence test below.
            VinData result = new VinData();
            result.loadVin(intDVOVehicleID);
            if (!activeUser.HasCustomerPrivilege(result.CustomerID))
            {
                writeExceptionDetailsToLog(logID, "The current user does not have access to this record due to its customer privilege level. TestedID:" + result.CustomerID, null);
                return new GenericPayload<VinData> { Status = ReturnCode.USER_DOES_NOT_HAVE_CUSTOMER_PERMISSION, Message = "The current user does not have access to this record due to its customer privilege level. TestedID:" + result.CustomerID };
            }

            // Existence requires both the DVO vehicle ID and the vehicle ID; either one at -1
            // returns COULD_NOT_LOCATE_RECORD with no data.
            if (result.DVOVehicleID == -1 || result.VehicleID == -1)
            {
                writeExceptionDetailsToLog(logID, "No data was returned because the specified record was not found. Please recheck the DVOVehicleID and try again.", null);
                return new GenericPayload<VinData> { Status = ReturnCode.COULD_NOT_LOCATE_RECORD, Message = "No data was returned because the specified record was not found. Please recheck the DVOVehicleID and try again." };
            }
            return new GenericPayload<VinData> { Status = ReturnCode.OK, Value = result };
        }



        /// <summary>
        /// Appends one remark block to every record in dvoVehicleIDs through a single procedure
        /// call, after the same all-or-nothing customer and existence checks as updateMiscData. A
        /// null dvoVehicleIDs throws at the Select below, outside any try, and propagates as a
        /// plain exception.
        /// </summary>
        public GenericPayload<bool> addGeneralVINRemark(string generalRemark, string commentingUser, DateTime? remoteTime, int[] dvoVehicleIDs)
        {
            //Create Log Entry
            int logID = createLogEntry(System.Reflection.MethodBase.GetCurrentMethod(), new object[] { generalRemark, commentingUser, remoteTime, dvoVehicleIDs});

            if (!activeUser.HasPrivilege(UserData.UserPrivileges.FVS_ICWS_AddGeneralRemark))
            {
                writeExceptionDetailsToLog(logID, "General remark addition was denied because the user does not have the required privileges to call addGeneralVINRemark.", null);
                return new GenericPayload<bool> { Status = ReturnCode.USER_DOES_NOT_HAVE_PRIVILEGE, Message = "General remark addition was denied because the user does not have the required privileges to call addGeneralVINRemark." };
            }

            // Each requested ID is loaded into its own VinData before any check.
            List<VinData> dvoVehicles = dvoVehicleIDs.Select(i => new VinData(i)).ToList();
            List<int> deniedIDs = dvoVehicles.Where(v => !activeUser.HasCustomerPrivilege(v.CustomerID)).Select(v => v.DVOVehicleID).ToList();
            if (deniedIDs.Count > 0)
            {
                writeExceptionDetailsToLog(logID, "The current user does not have access to the following records due to their customer privilege level. TestedID:" + string.Join(", ", deniedIDs) + ". No records were changed.", null);
                return new GenericPayload<bool> { Status = ReturnCode.USER_DOES_NOT_HAVE_CUSTOMER_PERMISSION, Message = "The current user does not have access to the following records due to their customer privilege level. TestedID:" + string.Join(", ", deniedIDs) + ". No records were changed." };
            }

            if (dvoVehicles.Where(v => v.DVOVehicleID == -1).Count() > 0)
            {
                // Lists requested IDs that no loaded record carries, exactly as in updateMiscData.
                string csv = string.Join(", ", dvoVehicleIDs.Where(id => dvoVehicles.Where(v => v.DVOVehicleID == id).Count() == 0));
                writeExceptionDetailsToLog(logID, "The following records were not found: " + csv + ". No records where changed.", null);
                return new GenericPayload<bool> { Status = ReturnCode.COULD_NOT_LOCATE_RECORD, Message = "The following records were not found: " + csv + ". No records where changed." };
            }
            using (Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities db = new Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities())
            {
                try
                {
                    // The block joins four parts with newlines: service user name with
                    // commentingUser in brackets, server time with remoteTime in brackets, the
                    // remark, and a trailing newline. Example: user "svc", commentingUser "clerk"
                    // and remark "Dent" give "svc(clerk)", "<now>(<remote>)", "Dent", then two
                    // line breaks. A null remoteTime gives empty brackets "()".
                    db.dvo_spAddGeneralVINRemarkStringToDVOVehicle(ICMSUtilities.ListToXML(dvoVehicleIDs.ToList()), string.Join(Environment.NewLine, activeUser.UserName + "(" + commentingUser + ")", DateTime.Now.ToString() + "(" + remoteTime + ")", generalRemark, Environment.NewLine));
                    return new GenericPayload<bool> { Status = ReturnCode.OK, Value = true };
                }
                catch (Exception ex)
                {
                    // Exceptions from the procedure are logged and rethrown as faults; no record
                    // IDs are included in the message.
                    writeExceptionDetailsToLog(logID, "Failed to update remarks in in database.", ex);
                    throw generateFault("Failed to update remarks in in database.", ex);
                }
            }

        }

    }
}

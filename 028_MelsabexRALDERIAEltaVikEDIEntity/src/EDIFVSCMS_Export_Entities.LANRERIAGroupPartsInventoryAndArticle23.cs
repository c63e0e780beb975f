/*
 * Wraps a set of stored-procedure calls on the export context, one public method per procedure.
 * The procedure names cover staging inserts, unbatched counts, batch stamping and reads of yard,
 * paper-request, parts-inventory, Article23 and export-document data. Every method follows the
 * same path: each argument becomes a named ObjectParameter, carrying the value when there is one
 * or only a CLR type when it is null, and all of them go to the inherited ExecuteFunction under
 * the procedure's name. The class declares no fields, so calls share nothing but the context they
 * run on. Nothing here enforces an order between the insert, count, batch and select calls; any
 * sequencing is the caller's job.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;
    using System.Data.SqlClient;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    using Melsabex.RALDERIA.EltaVik.EDI.Entity;
    
    public partial class EDIFVSCMS_Export_Entities : BaseContext
    {
        /// <summary>
        /// Sends sixteen arguments to the stage insert procedure, each wrapped under its own
        /// parameter name. It is the only method in this class that reads its result rows as
        /// nullable decimals; the rest use nullable ints or result types. The parameter objects are
        /// built in the same order as the arguments and handed to ExecuteFunction in that order.
        /// </summary>
        public ObjectResult<Nullable<decimal>> export_spR30YardDepartureManufacturerStageInsert(Nullable<int> manufacturerID, Nullable<int> locationID, Nullable<int> vehicleEventID, Nullable<System.DateTime> eventDate, string vIN, Nullable<int> transportationModeID, string sCAC, string dealerCode, Nullable<int> groupNumber, string loadNumber, string transportationType, string rowNumber, string railCarType, string wayBill, string bOL, string allocationNumber)
        {
            // Each parameter variable is declared unassigned and then set in exactly one of two
            // branches, so C# definite assignment proves it holds a value before the final call.
            ObjectParameter manufacturerIDParameter;
    
            // The null test chooses between the two ObjectParameter constructors. With
            // manufacturerID = 42 the parameter carries 42. With null it carries only typeof(int),
            // so the procedure still gets a named argument whose value is a database NULL.
            if (manufacturerID.HasValue)
            {
                // A Nullable<int> that has a value boxes to a plain int, so the parameter's type
                // is taken as int, the same type the null branch declares.
                manufacturerIDParameter = new ObjectParameter("ManufacturerID", manufacturerID);
            }
            else
            {
                // The type given here must match the function import's parameter type. A parameter
                // with no value still needs a name and a type so the call can bind it.
                manufacturerIDParameter = new ObjectParameter("ManufacturerID", typeof(int));
            }
    
            ObjectParameter locationIDParameter;
    
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                // Location is independent of manufacturer: either can be null while the other is
                // set, and this method passes any such mix through unchanged.
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            ObjectParameter vehicleEventIDParameter;
    
            if (vehicleEventID.HasValue)
            {
                vehicleEventIDParameter = new ObjectParameter("VehicleEventID", vehicleEventID);
            }
            else
            {
                vehicleEventIDParameter = new ObjectParameter("VehicleEventID", typeof(int));
            }
    
            ObjectParameter eventDateParameter;
    
            if (eventDate.HasValue)
            {
                // The DateTime is passed as given, with no time-zone shift or truncation here. Any
                // rounding to the database type happens after this point.
                eventDateParameter = new ObjectParameter("EventDate", eventDate);
            }
            else
            {
                eventDateParameter = new ObjectParameter("EventDate", typeof(System.DateTime));
            }
    
            ObjectParameter vINParameter;
    
            // Strings are tested only against null. An empty string is sent as an empty string,
            // not turned into NULL, and there is no trimming or length check, so an over-long
            // value is rejected or cut only by the database.
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            ObjectParameter transportationModeIDParameter;
    
            if (transportationModeID.HasValue)
            {
                transportationModeIDParameter = new ObjectParameter("TransportationModeID", transportationModeID);
            }
            else
            {
                // Every nullable int in this method takes the same typeof(int) fallback. Changing
                // one argument to another numeric type would mean changing both branches together.
                transportationModeIDParameter = new ObjectParameter("TransportationModeID", typeof(int));
            }
    
            ObjectParameter sCACParameter;
    
            if (sCAC != null)
            {
                sCACParameter = new ObjectParameter("SCAC", sCAC);
            }
            else
            {
                sCACParameter = new ObjectParameter("SCAC", typeof(string));
            }
    
            ObjectParameter dealerCodeParameter;
    
            if (dealerCode != null)
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", dealerCode);
            }
            else
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", typeof(string));
            }
    
            ObjectParameter groupNumberParameter;
    
            if (groupNumber.HasValue)
            {
                // groupNumber is an int while loadNumber and rowNumber below are strings, so a
                // numeric-looking row number is still sent as text and keeps any leading zeros.
                groupNumberParameter = new ObjectParameter("GroupNumber", groupNumber);
            }
            else
            {
                groupNumberParameter = new ObjectParameter("GroupNumber", typeof(int));
            }
    
            ObjectParameter loadNumberParameter;
    
            if (loadNumber != null)
            {
                loadNumberParameter = new ObjectParameter("LoadNumber", loadNumber);
            }
            else
            {
                loadNumberParameter = new ObjectParameter("LoadNumber", typeof(string));
            }
    
            ObjectParameter transportationTypeParameter;
    
            if (transportationType != null)
            {
                transportationTypeParameter = new ObjectParameter("TransportationType", transportationType);
            }
            else
            {
                transportationTypeParameter = new ObjectParameter("TransportationType", typeof(string));
            }
    
            ObjectParameter rowNumberParameter;
    
            if (rowNumber != null)
            {
                rowNumberParameter = new ObjectParameter("RowNumber", rowNumber);
            }
            else
            {
                rowNumberParameter = new ObjectParameter("RowNumber", typeof(string));
            }
    
            ObjectParameter railCarTypeParameter;
    
            if (railCarType != null)
            {
                railCarTypeParameter = new ObjectParameter("RailCarType", railCarType);
            }
            else
            {
                railCarTypeParameter = new ObjectParameter("RailCarType", typeof(string));
            }
    
            ObjectParameter wayBillParameter;
    
            if (wayBill != null)
            {
                wayBillParameter = new ObjectParameter("WayBill", wayBill);
            }
            else
            {
                wayBillParameter = new ObjectParameter("WayBill", typeof(string));
            }
    
            ObjectParameter bOLParameter;
    
            if (bOL != null)
            {
                bOLParameter = new ObjectParameter("BOL", bOL);
            }
            else
            {
                bOLParameter = new ObjectParameter("BOL", typeof(string));
            }
    
            ObjectParameter allocationNumberParameter;
    
            if (allocationNumber != null)
            {
                // The last parameter is built just like the earlier ones. Adding an argument to
                // this method needs a new block here and a matching entry in the ExecuteFunction
                // call, or the new value never reaches the procedure.
                allocationNumberParameter = new ObjectParameter("AllocationNumber", allocationNumber);
            }
            else
            {
                allocationNumberParameter = new ObjectParameter("AllocationNumber", typeof(string));
            }
    
            // The first argument must equal the function import name exactly. Because it is a
            // string, a typo or rename shows up only when the call runs. ExecuteFunction runs the
            // procedure now, and the returned ObjectResult can be enumerated once; a second pass
            // throws, so copy it with ToList if the rows are needed twice.
            return this.ExecuteFunction<Nullable<decimal>>("export_spR30YardDepartureManufacturerStageInsert", manufacturerIDParameter, locationIDParameter, vehicleEventIDParameter, eventDateParameter, vINParameter, transportationModeIDParameter, sCACParameter, dealerCodeParameter, groupNumberParameter, loadNumberParameter, transportationTypeParameter, rowNumberParameter, railCarTypeParameter, wayBillParameter, bOLParameter, allocationNumberParameter);
        }
    
        /// <summary>
        /// Takes a partner ID and returns the procedure's scalar column as rows of nullable ints. A
        /// caller using FirstOrDefault gets null both when no row comes back and when the row holds
        /// NULL, so check for null before comparing with zero.
        /// </summary>
        public ObjectResult<Nullable<int>> export_sp824StageSelectUnbatchedCount(Nullable<int> eDIPartnerID)
        {
            ObjectParameter eDIPartnerIDParameter;
    
            if (eDIPartnerID.HasValue)
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else
            {
                // A null partner ID reaches the procedure as a database NULL. What that selects is
                // decided by the procedure, not by this method.
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", typeof(int));
            }
    
            // ExecuteFunction gets one parameter here, and its name must match the procedure's
            // parameter name or binding fails at run time.
            return this.ExecuteFunction<Nullable<int>>("export_sp824StageSelectUnbatchedCount", eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// Sends a partner ID and a batch ID in one call. Both are independent nullable ints, so
        /// this method allows a call where one is null and the other is set. The returned rows are
        /// passed back without being read.
        /// </summary>
        public ObjectResult<Nullable<int>> export_sp824StageUpdateEDIBatchID(Nullable<int> eDIPartnerID, Nullable<int> eDIBatchID)
        {
            ObjectParameter eDIPartnerIDParameter;
    
            if (eDIPartnerID.HasValue)
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", typeof(int));
            }
    
            ObjectParameter eDIBatchIDParameter;
    
            if (eDIBatchID.HasValue)
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
            }
            else
            {
                // The batch ID falls back to typeof(int), the same type every other EDIBatchID
                // parameter in this class uses.
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
            }
    
            return this.ExecuteFunction<Nullable<int>>("export_sp824StageUpdateEDIBatchID", eDIPartnerIDParameter, eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Sends only a batch ID, with no partner or location value, unlike the parts-inventory
        /// batch calls further down, which also send a location ID.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spLANRERIAGroupYardArrivalStageBatch(Nullable<int> eDIBatchID)
        {
            ObjectParameter eDIBatchIDParameter;
    
            if (eDIBatchID.HasValue)
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
            }
            else
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
            }
    
            // The result is returned unread, so the caller must enumerate it to see any count or
            // status the procedure produces.
            return this.ExecuteFunction<Nullable<int>>("export_spLANRERIAGroupYardArrivalStageBatch", eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Sends three strings, each of which may be null on its own. This method requires none of
        /// them, so a row can be sent with any mix of values and NULLs.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spLANRERIAGroupYardArrivalStageInsert(string vIN, string locationName, string locationCode)
        {
            ObjectParameter vINParameter;
    
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            ObjectParameter locationNameParameter;
    
            if (locationName != null)
            {
                locationNameParameter = new ObjectParameter("LocationName", locationName);
            }
            else
            {
                locationNameParameter = new ObjectParameter("LocationName", typeof(string));
            }
    
            ObjectParameter locationCodeParameter;
    
            if (locationCode != null)
            {
                locationCodeParameter = new ObjectParameter("LocationCode", locationCode);
            }
            else
            {
                locationCodeParameter = new ObjectParameter("LocationCode", typeof(string));
            }
    
            // Parameters are passed as VIN, LocationName, LocationCode, the same order as the
            // method's arguments.
            return this.ExecuteFunction<Nullable<int>>("export_spLANRERIAGroupYardArrivalStageInsert", vINParameter, locationNameParameter, locationCodeParameter);
        }
    
        /// <summary>
        /// Takes no arguments, so ExecuteFunction receives only the procedure name and an empty
        /// parameter array. The count is not filtered by partner or location from this side.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spLANRERIAGroupYardArrivalStageUnbatchedCount()
        {
            return this.ExecuteFunction<Nullable<int>>("export_spLANRERIAGroupYardArrivalStageUnbatchedCount");
        }
    
        /// <summary>
        /// Has the same shape as the yard-arrival batch call and differs only in the procedure it
        /// names. Using the wrong one of the two stamps the wrong stage.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spLANRERIAGroupPaperRequestStageBatch(Nullable<int> eDIBatchID)
        {
            ObjectParameter eDIBatchIDParameter;
    
            if (eDIBatchID.HasValue)
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
            }
            else
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
            }
    
            // The return value is a set of nullable ints. Any result the procedure reports comes
            // back only through these rows, since no output parameters are passed.
            return this.ExecuteFunction<Nullable<int>>("export_spLANRERIAGroupPaperRequestStageBatch", eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Mixes four strings with one nullable int, locationID. A null locationID falls back to
        /// typeof(int) and a null string to typeof(string), so each NULL reaches the procedure with
        /// its declared type.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spLANRERIAGroupPaperRequestStageInsert(string vIN, string locationName, string lotAssignment, Nullable<int> locationID, string bayLocation)
        {
            ObjectParameter vINParameter;
    
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            ObjectParameter locationNameParameter;
    
            if (locationName != null)
            {
                locationNameParameter = new ObjectParameter("LocationName", locationName);
            }
            else
            {
                locationNameParameter = new ObjectParameter("LocationName", typeof(string));
            }
    
            ObjectParameter lotAssignmentParameter;
    
            if (lotAssignment != null)
            {
                lotAssignmentParameter = new ObjectParameter("LotAssignment", lotAssignment);
            }
            else
            {
                lotAssignmentParameter = new ObjectParameter("LotAssignment", typeof(string));
            }
    
            ObjectParameter locationIDParameter;
    
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            ObjectParameter bayLocationParameter;
    
            if (bayLocation != null)
            {
                bayLocationParameter = new ObjectParameter("BayLocation", bayLocation);
            }
            else
            {
                bayLocationParameter = new ObjectParameter("BayLocation", typeof(string));
            }
    
            // The five parameters are handed over in argument order: VIN, LocationName,
            // LotAssignment, LocationID, BayLocation.
            return this.ExecuteFunction<Nullable<int>>("export_spLANRERIAGroupPaperRequestStageInsert", vINParameter, locationNameParameter, lotAssignmentParameter, locationIDParameter, bayLocationParameter);
        }
    
        /// <summary>
        /// Returns rows materialized as
        /// export_spLANRERIAGroupPaperRequestStageSelectByBatchID_Result objects rather than
        /// scalars. The procedure's result columns are mapped onto that type, so a column added or
        /// renamed in the procedure must be matched there, or reading the rows fails.
        /// </summary>
        public ObjectResult<export_spLANRERIAGroupPaperRequestStageSelectByBatchID_Result> export_spLANRERIAGroupPaperRequestStageSelectByBatchID(Nullable<int> eDIBatchID)
        {
            ObjectParameter eDIBatchIDParameter;
    
            if (eDIBatchID.HasValue)
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
            }
            else
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
            }
    
            // The generic argument and the procedure name must describe the same function import.
            // A mismatch fails only when the call runs.
            return this.ExecuteFunction<export_spLANRERIAGroupPaperRequestStageSelectByBatchID_Result>("export_spLANRERIAGroupPaperRequestStageSelectByBatchID", eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Like the yard-arrival count, it takes no arguments and applies no filter from this side.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spLANRERIAGroupPaperRequestStageUnbatchedCount()
        {
            return this.ExecuteFunction<Nullable<int>>("export_spLANRERIAGroupPaperRequestStageUnbatchedCount");
        }
    
        /// <summary>
        /// Sends the batch ID first and the location ID second. The matching unbatched-count method
        /// below takes location first and partner second, so positional calls across these sibling
        /// methods must be checked carefully.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spCalvodexPartsInventoryStageDailyBatch(Nullable<int> eDIBatchID, Nullable<int> locationID)
        {
            ObjectParameter eDIBatchIDParameter;
    
            if (eDIBatchID.HasValue)
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
            }
            else
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
            }
    
            ObjectParameter locationIDParameter;
    
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            // Two parameters go to the procedure. Passing null for locationID still sends a
            // LocationID parameter, just with a NULL value.
            return this.ExecuteFunction<Nullable<int>>("export_spCalvodexPartsInventoryStageDailyBatch", eDIBatchIDParameter, locationIDParameter);
        }
    
        /// <summary>
        /// Returns the daily unbatched count for a location and partner pair. Either filter may be
        /// sent as NULL, and the procedure decides what a NULL filter means.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spCalvodexPartsInventoryStageDailyUnbatchedCount(Nullable<int> locationID, Nullable<int> eDIPartnerID)
        {
            ObjectParameter locationIDParameter;
    
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            ObjectParameter eDIPartnerIDParameter;
    
            if (eDIPartnerID.HasValue)
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", typeof(int));
            }
    
            // The order here is LocationID, then EDIPartnerID, matching the method's own arguments
            // rather than the batch method's order.
            return this.ExecuteFunction<Nullable<int>>("export_spCalvodexPartsInventoryStageDailyUnbatchedCount", locationIDParameter, eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// Has the same shape as the daily batch call and differs only in the procedure name, so
        /// daily and hourly staging are kept apart only by which method is chosen.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spCalvodexPartsInventoryStageHourlyBatch(Nullable<int> eDIBatchID, Nullable<int> locationID)
        {
            ObjectParameter eDIBatchIDParameter;
    
            if (eDIBatchID.HasValue)
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
            }
            else
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
            }
    
            ObjectParameter locationIDParameter;
    
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            // Both parameters fall back to typeof(int) when null, the same as in the daily
            // variant.
            return this.ExecuteFunction<Nullable<int>>("export_spCalvodexPartsInventoryStageHourlyBatch", eDIBatchIDParameter, locationIDParameter);
        }
    
        /// <summary>
        /// The hourly counterpart of the daily unbatched count, with the same argument order:
        /// location, then partner.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spCalvodexPartsInventoryStageHourlyUnbatchedCount(Nullable<int> locationID, Nullable<int> eDIPartnerID)
        {
            ObjectParameter locationIDParameter;
    
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            ObjectParameter eDIPartnerIDParameter;
    
            if (eDIPartnerID.HasValue)
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", typeof(int));
            }
    
            // Returns nullable int rows. A caller reading the count with FirstOrDefault needs the
            // same null handling as the other count methods.
            return this.ExecuteFunction<Nullable<int>>("export_spCalvodexPartsInventoryStageHourlyUnbatchedCount", locationIDParameter, eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// Sends seven values for one parts-inventory stage row: six strings and a nullable
        /// location ID. Each string is null-checked on its own, and none is trimmed or validated
        /// here.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spCalvodexPartsInventoryStageInsert(string companyCode, string portCode, string vIN, string pIOOptionCode, string partNumber, string installationDate, Nullable<int> locationID)
        {
            ObjectParameter companyCodeParameter;
    
            if (companyCode != null)
            {
                companyCodeParameter = new ObjectParameter("CompanyCode", companyCode);
            }
            else
            {
                companyCodeParameter = new ObjectParameter("CompanyCode", typeof(string));
            }
    
            ObjectParameter portCodeParameter;
    
            if (portCode != null)
            {
                portCodeParameter = new ObjectParameter("PortCode", portCode);
            }
            else
            {
                portCodeParameter = new ObjectParameter("PortCode", typeof(string));
            }
    
            ObjectParameter vINParameter;
    
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            ObjectParameter pIOOptionCodeParameter;
    
            if (pIOOptionCode != null)
            {
                pIOOptionCodeParameter = new ObjectParameter("PIOOptionCode", pIOOptionCode);
            }
            else
            {
                pIOOptionCodeParameter = new ObjectParameter("PIOOptionCode", typeof(string));
            }
    
            ObjectParameter partNumberParameter;
    
            if (partNumber != null)
            {
                partNumberParameter = new ObjectParameter("PartNumber", partNumber);
            }
            else
            {
                partNumberParameter = new ObjectParameter("PartNumber", typeof(string));
            }
    
            ObjectParameter installationDateParameter;
    
            if (installationDate != null)
            {
                // installationDate is a string, not a DateTime. It is sent as text with no
                // parsing, so its format is whatever the caller supplies, and any conversion
                // happens in the procedure.
                installationDateParameter = new ObjectParameter("InstallationDate", installationDate);
            }
            else
            {
                installationDateParameter = new ObjectParameter("InstallationDate", typeof(string));
            }
    
            ObjectParameter locationIDParameter;
    
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            // The procedure receives the parameters in argument order, with LocationID last.
            return this.ExecuteFunction<Nullable<int>>("export_spCalvodexPartsInventoryStageInsert", companyCodeParameter, portCodeParameter, vINParameter, pIOOptionCodeParameter, partNumberParameter, installationDateParameter, locationIDParameter);
        }
    
        /// <summary>
        /// Reads the rows stamped with a batch ID from the daily stage as typed result objects. A
        /// null batch ID sends a database NULL key.
        /// </summary>
        public ObjectResult<export_spCalvodexPartsInventoryStageSelectDailyByBatchID_Result> export_spCalvodexPartsInventoryStageSelectDailyByBatchID(Nullable<int> eDIBatchID)
        {
            ObjectParameter eDIBatchIDParameter;
    
            if (eDIBatchID.HasValue)
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
            }
            else
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
            }
    
            // The returned ObjectResult should be enumerated or disposed by the caller; the data
            // is read only while it is enumerated.
            return this.ExecuteFunction<export_spCalvodexPartsInventoryStageSelectDailyByBatchID_Result>("export_spCalvodexPartsInventoryStageSelectDailyByBatchID", eDIBatchIDParameter);
        }
    
        /// <summary>
        /// The hourly twin of the daily select. It uses a different procedure and result type, so
        /// the two cannot be swapped without changing the caller's row type.
        /// </summary>
        public ObjectResult<export_spCalvodexPartsInventoryStageSelectHourlyByBatchID_Result> export_spCalvodexPartsInventoryStageSelectHourlyByBatchID(Nullable<int> eDIBatchID)
        {
            ObjectParameter eDIBatchIDParameter;
    
            if (eDIBatchID.HasValue)
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
            }
            else
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
            }
    
            // The result type name and procedure name are paired one to one, so renaming either
            // requires renaming the other.
            return this.ExecuteFunction<export_spCalvodexPartsInventoryStageSelectHourlyByBatchID_Result>("export_spCalvodexPartsInventoryStageSelectHourlyByBatchID", eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Sends three nullable ints for an Article23 pre-stage row. Each can be NULL on its own,
        /// and the rows returned are passed back unread.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spSelrozoDeMexicoArticle23PreStageInsert(Nullable<int> vehicleID, Nullable<int> vehicleEventID, Nullable<int> loadID)
        {
            ObjectParameter vehicleIDParameter;
    
            if (vehicleID.HasValue)
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", vehicleID);
            }
            else
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", typeof(int));
            }
    
            ObjectParameter vehicleEventIDParameter;
    
            if (vehicleEventID.HasValue)
            {
                vehicleEventIDParameter = new ObjectParameter("VehicleEventID", vehicleEventID);
            }
            else
            {
                vehicleEventIDParameter = new ObjectParameter("VehicleEventID", typeof(int));
            }
    
            ObjectParameter loadIDParameter;
    
            if (loadID.HasValue)
            {
                loadIDParameter = new ObjectParameter("LoadID", loadID);
            }
            else
            {
                loadIDParameter = new ObjectParameter("LoadID", typeof(int));
            }
    
            // Parameters go in argument order: VehicleID, VehicleEventID, LoadID.
            return this.ExecuteFunction<Nullable<int>>("export_spSelrozoDeMexicoArticle23PreStageInsert", vehicleIDParameter, vehicleEventIDParameter, loadIDParameter);
        }
    
        /// <summary>
        /// Reads unprocessed pre-stage rows as typed results, filtered by a retry limit. A null
        /// limit is sent as a database NULL, and what that selects is up to the procedure.
        /// </summary>
        public ObjectResult<export_spSelrozoDeMexicoArticle23PreStageSelectUnprocessed_Result> export_spSelrozoDeMexicoArticle23PreStageSelectUnprocessed(Nullable<int> maxRetryCount)
        {
            ObjectParameter maxRetryCountParameter;
    
            if (maxRetryCount.HasValue)
            {
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", maxRetryCount);
            }
            else
            {
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", typeof(int));
            }
    
            // The rows come back as
            // export_spSelrozoDeMexicoArticle23PreStageSelectUnprocessed_Result objects, which are
            // read only while the result is enumerated.
            return this.ExecuteFunction<export_spSelrozoDeMexicoArticle23PreStageSelectUnprocessed_Result>("export_spSelrozoDeMexicoArticle23PreStageSelectUnprocessed", maxRetryCountParameter);
        }
    
        /// <summary>
        /// Sends a pre-stage ID and an error message text. A null message is sent as a typed NULL
        /// and an empty string stays empty, so the two cases arrive at the procedure distinctly.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spSelrozoDeMexicoArticle23PreStageUpdateErrorMessage(Nullable<int> preStageID, string errorMessage)
        {
            ObjectParameter preStageIDParameter;
    
            if (preStageID.HasValue)
            {
                preStageIDParameter = new ObjectParameter("PreStageID", preStageID);
            }
            else
            {
                preStageIDParameter = new ObjectParameter("PreStageID", typeof(int));
            }
    
            ObjectParameter errorMessageParameter;
    
            if (errorMessage != null)
            {
                errorMessageParameter = new ObjectParameter("ErrorMessage", errorMessage);
            }
            else
            {
                errorMessageParameter = new ObjectParameter("ErrorMessage", typeof(string));
            }
    
            // The message has no length check here, so a message longer than the procedure's
            // parameter is handled only on the database side.
            return this.ExecuteFunction<Nullable<int>>("export_spSelrozoDeMexicoArticle23PreStageUpdateErrorMessage", preStageIDParameter, errorMessageParameter);
        }
    
        /// <summary>
        /// Sends only the pre-stage ID and no date. If the procedure writes a date, that value is
        /// chosen on the database side.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spSelrozoDeMexicoArticle23PreStageUpdateStageDate(Nullable<int> preStageID)
        {
            ObjectParameter preStageIDParameter;
    
            if (preStageID.HasValue)
            {
                preStageIDParameter = new ObjectParameter("PreStageID", preStageID);
            }
            else
            {
                preStageIDParameter = new ObjectParameter("PreStageID", typeof(int));
            }
    
            // A null preStageID still produces a named parameter, so the procedure always gets
            // PreStageID, possibly as NULL.
            return this.ExecuteFunction<Nullable<int>>("export_spSelrozoDeMexicoArticle23PreStageUpdateStageDate", preStageIDParameter);
        }
    
        /// <summary>
        /// Looks up a header ID from five string keys. The method name lists four of them, but a
        /// fifth, recipientCode, is also sent as the last parameter.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spSelrozoDeMexicoExportDocumentHeaderStageSelectIDByVesselVoyageRecordTypeTransportMode(string vessel, string voyage, string recordType, string transportMode, string recipientCode)
        {
            ObjectParameter vesselParameter;
    
            if (vessel != null)
            {
                vesselParameter = new ObjectParameter("Vessel", vessel);
            }
            else
            {
                vesselParameter = new ObjectParameter("Vessel", typeof(string));
            }
    
            ObjectParameter voyageParameter;
    
            if (voyage != null)
            {
                voyageParameter = new ObjectParameter("Voyage", voyage);
            }
            else
            {
                voyageParameter = new ObjectParameter("Voyage", typeof(string));
            }
    
            ObjectParameter recordTypeParameter;
    
            if (recordType != null)
            {
                recordTypeParameter = new ObjectParameter("RecordType", recordType);
            }
            else
            {
                recordTypeParameter = new ObjectParameter("RecordType", typeof(string));
            }
    
            ObjectParameter transportModeParameter;
    
            if (transportMode != null)
            {
                transportModeParameter = new ObjectParameter("TransportMode", transportMode);
            }
            else
            {
                transportModeParameter = new ObjectParameter("TransportMode", typeof(string));
            }
    
            ObjectParameter recipientCodeParameter;
    
            if (recipientCode != null)
            {
                recipientCodeParameter = new ObjectParameter("RecipientCode", recipientCode);
            }
            else
            {
                recipientCodeParameter = new ObjectParameter("RecipientCode", typeof(string));
            }
    
            // All five keys are passed in argument order. Any key left null arrives as a typed
            // NULL, and the procedure decides whether that matches anything.
            return this.ExecuteFunction<Nullable<int>>("export_spSelrozoDeMexicoExportDocumentHeaderStageSelectIDByVesselVoyageRecordTypeTransportMode", vesselParameter, voyageParameter, recordTypeParameter, transportModeParameter, recipientCodeParameter);
        }
    
        /// <summary>
        /// Looks up a header ID by invoice number and record type. Like the vessel lookup, it
        /// returns nullable int rows, where no row and a NULL row both read as null through
        /// FirstOrDefault.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spSelrozoDeMexicoExportDocumentHeaderStageSelectIDByInvoiceNumberRecordType(string invoiceNumber, string recordType)
        {
            ObjectParameter invoiceNumberParameter;
    
            if (invoiceNumber != null)
            {
                invoiceNumberParameter = new ObjectParameter("InvoiceNumber", invoiceNumber);
            }
            else
            {
                invoiceNumberParameter = new ObjectParameter("InvoiceNumber", typeof(string));
            }
    
            ObjectParameter recordTypeParameter;
    
            if (recordType != null)
            {
                recordTypeParameter = new ObjectParameter("RecordType", recordType);
            }
            else
            {
                recordTypeParameter = new ObjectParameter("RecordType", typeof(string));
            }
    
            // The RecordType parameter name is the same one the vessel lookup uses, so both
            // procedures must accept that exact name.
            return this.ExecuteFunction<Nullable<int>>("export_spSelrozoDeMexicoExportDocumentHeaderStageSelectIDByInvoiceNumberRecordType", invoiceNumberParameter, recordTypeParameter);
        }
    
        /// <summary>
        /// Reads export document lookup rows for a destination location and transportation mode.
        /// The mode is text here, while the R30 insert sends its mode as an int ID.
        /// </summary>
        public ObjectResult<export_spSelrozoDeMexicoExportDocumentLookupSelectByDestinationMode_Result> export_spSelrozoDeMexicoExportDocumentLookupSelectByDestinationMode(Nullable<int> destinationLocationID, string transportationMode)
        {
            ObjectParameter destinationLocationIDParameter;
    
            if (destinationLocationID.HasValue)
            {
                destinationLocationIDParameter = new ObjectParameter("DestinationLocationID", destinationLocationID);
            }
            else
            {
                destinationLocationIDParameter = new ObjectParameter("DestinationLocationID", typeof(int));
            }
    
            ObjectParameter transportationModeParameter;
    
            if (transportationMode != null)
            {
                transportationModeParameter = new ObjectParameter("TransportationMode", transportationMode);
            }
            else
            {
                transportationModeParameter = new ObjectParameter("TransportationMode", typeof(string));
            }
    
            // Rows are materialized as the ByDestinationMode result type, which differs from the
            // type used by the price variant below.
            return this.ExecuteFunction<export_spSelrozoDeMexicoExportDocumentLookupSelectByDestinationMode_Result>("export_spSelrozoDeMexicoExportDocumentLookupSelectByDestinationMode", destinationLocationIDParameter, transportationModeParameter);
        }
    
        /// <summary>
        /// Extends the destination-and-mode lookup with a nullable decimal vehicle price. It is the
        /// only method in this class that sends a decimal argument.
        /// </summary>
        public ObjectResult<export_spSelrozoDeMexicoExportDocumentLookupSelectByDestinationModePrice_Result> export_spSelrozoDeMexicoExportDocumentLookupSelectByDestinationModePrice(Nullable<int> destinationLocationID, string transportationMode, Nullable<decimal> vehiclePrice)
        {
            ObjectParameter destinationLocationIDParameter;
    
            if (destinationLocationID.HasValue)
            {
                destinationLocationIDParameter = new ObjectParameter("DestinationLocationID", destinationLocationID);
            }
            else
            {
                destinationLocationIDParameter = new ObjectParameter("DestinationLocationID", typeof(int));
            }
    
            ObjectParameter transportationModeParameter;
    
            if (transportationMode != null)
            {
                transportationModeParameter = new ObjectParameter("TransportationMode", transportationMode);
            }
            else
            {
                transportationModeParameter = new ObjectParameter("TransportationMode", typeof(string));
            }
    
            ObjectParameter vehiclePriceParameter;
    
            if (vehiclePrice.HasValue)
            {
                vehiclePriceParameter = new ObjectParameter("VehiclePrice", vehiclePrice);
            }
            else
            {
                // A null price is declared as typeof(decimal) so the NULL is sent with a decimal
                // type, matching the type used when a price is present.
                vehiclePriceParameter = new ObjectParameter("VehiclePrice", typeof(decimal));
            }
    
            // The three parameters go in argument order, with VehiclePrice last.
            return this.ExecuteFunction<export_spSelrozoDeMexicoExportDocumentLookupSelectByDestinationModePrice_Result>("export_spSelrozoDeMexicoExportDocumentLookupSelectByDestinationModePrice", destinationLocationIDParameter, transportationModeParameter, vehiclePriceParameter);
        }
    
        /// <summary>
        /// Fetches the carrier deallocation stage rows stamped with a batch ID as typed results,
        /// using the same single-EDIBatchID pattern as the other batch selects.
        /// </summary>
        public ObjectResult<export_spR30YardCarrierDeallocationManufacturerStageFetchByEDIBatchID_Result> export_spR30YardCarrierDeallocationManufacturerStageFetchByEDIBatchID(Nullable<int> eDIBatchID)
        {
            ObjectParameter eDIBatchIDParameter;
    
            if (eDIBatchID.HasValue)
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
            }
            else
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
            }
    
            // The result must be enumerated before the rows can be used, and only once.
            return this.ExecuteFunction<export_spR30YardCarrierDeallocationManufacturerStageFetchByEDIBatchID_Result>("export_spR30YardCarrierDeallocationManufacturerStageFetchByEDIBatchID", eDIBatchIDParameter);
        }
    }
}

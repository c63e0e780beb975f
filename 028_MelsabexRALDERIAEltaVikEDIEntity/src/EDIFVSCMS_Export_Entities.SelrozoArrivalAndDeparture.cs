/*
 * Exposes database function imports as typed C# methods for arrival, departure, check-data,
 * damage-prevention, acknowledgement and export-document staging. Each method turns every argument
 * into a named ObjectParameter, then passes the import name and those parameters to
 * ExecuteFunction and returns the resulting ObjectResult without reading it. A null argument is
 * never dropped: it becomes a parameter that carries only a CLR type, and Entity Framework sends
 * that to the database as NULL. The methods keep no fields and share no state apart from the
 * context instance, so the code imposes no order between calls.
 */
using System;
using System.Data.Objects;
using System.Data.EntityClient;
using Melsabex.RALDERIA.EltaVik.EDI.Entity;


namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    public partial class EDIFVSCMS_Export_Entities : BaseContext
    {
        #region Function Imports
        /// <summary>
        /// Builds eleven named parameters and runs export_spSelrozoArrivalStageInsert, which
        /// returns a sequence of decimal? values. Each argument is checked on its own, so any mix
        /// of supplied and missing values is allowed. For example, preStageID = 7 with sCAC = null
        /// sends 7 and a NULL string. Entity Framework lets an ObjectResult be enumerated only
        /// once, so read the value once (for instance with FirstOrDefault) and keep it.
        /// </summary>
        public ObjectResult<Nullable<decimal>> export_spSelrozoArrivalStageInsert(Nullable<int> preStageID, string locationCode, string railcar, string vIN, string dealerCode, string area, string zone, string row, string bay, Nullable<System.DateTime> eventDate, string sCAC)
        {
            // Nullable value types are tested with HasValue. Strings are tested against null in
            // the blocks that follow.
            ObjectParameter preStageIDParameter;
            if (preStageID.HasValue)
            {
                // Passing the nullable boxes its underlying int, so a preStageID of 7 arrives as
                // the int 7 under the name PreStageID.
                preStageIDParameter = new ObjectParameter("PreStageID", preStageID);
            }
            else
            {
                // When there is no value, only the type is recorded. The parameter's Value stays
                // null and the import receives NULL. The parameter stays typed as int whether or
                // not a value is present.
                preStageIDParameter = new ObjectParameter("PreStageID", typeof(int));
            }
    
            ObjectParameter locationCodeParameter;
            // Only null counts as missing. An empty string "" is not null, so it is sent as an
            // empty string rather than NULL; to send NULL, pass null.
            if (locationCode != null)
            {
                // The name string must match the function import's parameter name. A misspelling
                // is not caught at compile time.
                locationCodeParameter = new ObjectParameter("LocationCode", locationCode);
            }
            else
            {
                locationCodeParameter = new ObjectParameter("LocationCode", typeof(string));
            }
    
            ObjectParameter railcarParameter;
            // Railcar follows the same rule as the other strings: null becomes NULL, and any other
            // value, including whitespace, is sent unchanged.
            if (railcar != null)
            {
                railcarParameter = new ObjectParameter("Railcar", railcar);
            }
            else
            {
                railcarParameter = new ObjectParameter("Railcar", typeof(string));
            }
    
            ObjectParameter vINParameter;
            // The VIN is passed exactly as given. No trimming, case change or length check happens
            // here.
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            ObjectParameter dealerCodeParameter;
            // DealerCode is forwarded unchanged and is not looked up or validated in this method.
            if (dealerCode != null)
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", dealerCode);
            }
            else
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", typeof(string));
            }
    
            ObjectParameter areaParameter;
            // Area, Zone, Row and Bay are four independent strings. Any of them can be null while
            // the others carry values, for example an area and a zone with no row or bay.
            if (area != null)
            {
                areaParameter = new ObjectParameter("Area", area);
            }
            else
            {
                areaParameter = new ObjectParameter("Area", typeof(string));
            }
    
            ObjectParameter zoneParameter;
            if (zone != null)
            {
                zoneParameter = new ObjectParameter("Zone", zone);
            }
            else
            {
                zoneParameter = new ObjectParameter("Zone", typeof(string));
            }
    
            ObjectParameter rowParameter;
            if (row != null)
            {
                rowParameter = new ObjectParameter("Row", row);
            }
            else
            {
                rowParameter = new ObjectParameter("Row", typeof(string));
            }
    
            ObjectParameter bayParameter;
            if (bay != null)
            {
                bayParameter = new ObjectParameter("Bay", bay);
            }
            else
            {
                bayParameter = new ObjectParameter("Bay", typeof(string));
            }
    
            ObjectParameter eventDateParameter;
            // A supplied DateTime is passed unchanged, including its Kind. This wrapper does no
            // time-zone conversion.
            if (eventDate.HasValue)
            {
                eventDateParameter = new ObjectParameter("EventDate", eventDate);
            }
            else
            {
                // A missing date is still typed as System.DateTime, so the parameter has the same
                // type whether or not a date is supplied.
                eventDateParameter = new ObjectParameter("EventDate", typeof(System.DateTime));
            }
    
            ObjectParameter sCACParameter;
            if (sCAC != null)
            {
                // SCAC comes last in the signature. It uses the same null-to-NULL rule as the
                // other strings.
                sCACParameter = new ObjectParameter("SCAC", sCAC);
            }
            else
            {
                sCACParameter = new ObjectParameter("SCAC", typeof(string));
            }
    
            // The import runs on this call and the result is returned unread. The eleven
            // parameters are listed in the same order as the method's arguments.
            return ExecuteFunction<Nullable<decimal>>("export_spSelrozoArrivalStageInsert", preStageIDParameter, locationCodeParameter, railcarParameter, vINParameter, dealerCodeParameter, areaParameter, zoneParameter, rowParameter, bayParameter, eventDateParameter, sCACParameter);
        }
    
        /// <summary>
        /// Runs export_spSelrozoArrivalSelectUnbatchedRecordCount with no parameters, so there is
        /// no null handling. The element type is int?, so a caller reading the count should handle
        /// both an empty sequence and a null element before treating it as a number.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spSelrozoArrivalSelectUnbatchedRecordCount()
        {
            // The empty parameter list means the import is called with no arguments at all.
            return ExecuteFunction<Nullable<int>>("export_spSelrozoArrivalSelectUnbatchedRecordCount");
        }
    
        /// <summary>
        /// Runs export_spSelrozoArrivalUpdateUnbatchedEDIBatchID with a single EDIBatchID. A batch
        /// id of 15 is sent as 15. A null id is sent as a NULL int and is not rejected here, so any
        /// check for a missing batch id has to happen before the call.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spSelrozoArrivalUpdateUnbatchedEDIBatchID(Nullable<int> eDIBatchID)
        {
            ObjectParameter eDIBatchIDParameter;
            if (eDIBatchID.HasValue)
            {
                // The supplied id is boxed to a plain int under the name EDIBatchID.
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
            }
            else
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
            }
    
            // The int? values are whatever the import selects. This method does not interpret
            // them.
            return ExecuteFunction<Nullable<int>>("export_spSelrozoArrivalUpdateUnbatchedEDIBatchID", eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Runs export_spSelrozoArrivalSelectUnprocessedPreStageRecords with a MaxRetryCount
        /// argument and maps each row to
        /// export_spSelrozoArrivalSelectUnprocessedPreStageRecords_Result. Rows are read as the
        /// ObjectResult is enumerated, so the context must not be disposed before the loop ends,
        /// and the sequence can be walked only once. To walk it twice, copy it to a list first.
        /// </summary>
        public ObjectResult<export_spSelrozoArrivalSelectUnprocessedPreStageRecords_Result> export_spSelrozoArrivalSelectUnprocessedPreStageRecords(Nullable<int> maxRetryCount)
        {
            ObjectParameter maxRetryCountParameter;
            if (maxRetryCount.HasValue)
            {
                // A limit of 3 is sent as the int 3. This method applies no bounds, so zero or a
                // negative number is also passed through.
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", maxRetryCount);
            }
            else
            {
                // A null limit is sent as a NULL int. What a NULL limit means is decided by the
                // import, not here.
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", typeof(int));
            }
    
            // The generic argument fixes the row type, so each row is materialized as the arrival
            // result type.
            return ExecuteFunction<export_spSelrozoArrivalSelectUnprocessedPreStageRecords_Result>("export_spSelrozoArrivalSelectUnprocessedPreStageRecords", maxRetryCountParameter);
        }
    
        /// <summary>
        /// Runs export_spSelrozoArrivalPreStageUpdateErrorMessage with a pre-stage id and message
        /// text. The message is forwarded as is, and its length is not checked against any column
        /// here.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spSelrozoArrivalPreStageUpdateErrorMessage(Nullable<int> preStageID, string errorMessage)
        {
            ObjectParameter preStageIDParameter;
            if (preStageID.HasValue)
            {
                // The id selects which pre-stage entry the import works on. A null id is sent as a
                // NULL int in the branch below.
                preStageIDParameter = new ObjectParameter("PreStageID", preStageID);
            }
            else
            {
                preStageIDParameter = new ObjectParameter("PreStageID", typeof(int));
            }
    
            ObjectParameter errorMessageParameter;
            if (errorMessage != null)
            {
                // A non-null message, even an empty one, is sent as text. Only null becomes NULL.
                errorMessageParameter = new ObjectParameter("ErrorMessage", errorMessage);
            }
            else
            {
                errorMessageParameter = new ObjectParameter("ErrorMessage", typeof(string));
            }
    
            // The two parameters go together in one call. The int? result is returned unread.
            return ExecuteFunction<Nullable<int>>("export_spSelrozoArrivalPreStageUpdateErrorMessage", preStageIDParameter, errorMessageParameter);
        }
    
        /// <summary>
        /// Runs export_spSelrozoArrivalPreStageUpdateStagedDate for one pre-stage id. No date is
        /// passed from C#, so any date the import records is chosen on the database side, not by
        /// the caller's clock.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spSelrozoArrivalPreStageUpdateStagedDate(Nullable<int> preStageID)
        {
            ObjectParameter preStageIDParameter;
            if (preStageID.HasValue)
            {
                // The id is the only input. The same id passed twice simply runs the import twice.
                preStageIDParameter = new ObjectParameter("PreStageID", preStageID);
            }
            else
            {
                preStageIDParameter = new ObjectParameter("PreStageID", typeof(int));
            }
    
            // Nothing else is sent: the import receives only PreStageID.
            return ExecuteFunction<Nullable<int>>("export_spSelrozoArrivalPreStageUpdateStagedDate", preStageIDParameter);
        }
    
        /// <summary>
        /// Runs export_spSelrozoDeparturePreStageInsert with two int ids, VehicleID and
        /// VehicleEventID, and returns decimal? values. The element type differs from the int ids,
        /// so a caller storing the result as an int has to convert it (1234m becomes 1234) and
        /// handle a null element.
        /// </summary>
        public ObjectResult<Nullable<decimal>> export_spSelrozoDeparturePreStageInsert(Nullable<int> vehicleID, Nullable<int> vehicleEventID)
        {
            ObjectParameter vehicleIDParameter;
            if (vehicleID.HasValue)
            {
                // Each id is boxed to a plain int when present.
                vehicleIDParameter = new ObjectParameter("VehicleID", vehicleID);
            }
            else
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", typeof(int));
            }
    
            ObjectParameter vehicleEventIDParameter;
            if (vehicleEventID.HasValue)
            {
                // VehicleEventID is checked separately from VehicleID, so one can be supplied
                // without the other.
                vehicleEventIDParameter = new ObjectParameter("VehicleEventID", vehicleEventID);
            }
            else
            {
                vehicleEventIDParameter = new ObjectParameter("VehicleEventID", typeof(int));
            }
    
            // Both ids are always sent. For example, vehicleID = 10 with vehicleEventID = null
            // sends 10 and a NULL int.
            return ExecuteFunction<Nullable<decimal>>("export_spSelrozoDeparturePreStageInsert", vehicleIDParameter, vehicleEventIDParameter);
        }
    
        /// <summary>
        /// Has the same parameter shape as the arrival error-message wrapper but runs the departure
        /// import. Only the import name string separates the two, so calling the wrong one compiles
        /// and runs against the other import.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spSelrozoDeparturePreStageUpdateErrorMessage(Nullable<int> preStageID, string errorMessage)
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
                // As in the arrival version, an empty message is sent as an empty string, not
                // NULL.
                errorMessageParameter = new ObjectParameter("ErrorMessage", errorMessage);
            }
            else
            {
                errorMessageParameter = new ObjectParameter("ErrorMessage", typeof(string));
            }
    
            // The import name passed here is what routes the call to the departure import.
            return ExecuteFunction<Nullable<int>>("export_spSelrozoDeparturePreStageUpdateErrorMessage", preStageIDParameter, errorMessageParameter);
        }
    
        /// <summary>
        /// Departure counterpart of the arrival staged-date wrapper. It sends only PreStageID, so
        /// any date it stores is chosen in the database.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spSelrozoDeparturePreStageUpdateStagedDate(Nullable<int> preStageID)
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
    
            // Passing a null id still executes the import, with NULL as PreStageID.
            return ExecuteFunction<Nullable<int>>("export_spSelrozoDeparturePreStageUpdateStagedDate", preStageIDParameter);
        }
    
        /// <summary>
        /// Departure counterpart of the arrival unbatched count. It takes no parameters and returns
        /// int? values that a caller should check for emptiness and null.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spSelrozoDepartureSelectUnbatchedRecordCount()
        {
            return ExecuteFunction<Nullable<int>>("export_spSelrozoDepartureSelectUnbatchedRecordCount");
        }
    
        /// <summary>
        /// Runs export_spSelrozoDepartureSelectUnprocessedPreStageRecords and maps rows to the
        /// departure result type, which is a different type from the arrival rows. The same
        /// once-only enumeration applies as for the arrival rows.
        /// </summary>
        public ObjectResult<export_spSelrozoDepartureSelectUnprocessedPreStageRecords_Result> export_spSelrozoDepartureSelectUnprocessedPreStageRecords(Nullable<int> maxRetryCount)
        {
            ObjectParameter maxRetryCountParameter;
            if (maxRetryCount.HasValue)
            {
                // The retry limit is forwarded without bounds checking.
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", maxRetryCount);
            }
            else
            {
                maxRetryCountParameter = new ObjectParameter("MaxRetryCount", typeof(int));
            }
    
            return ExecuteFunction<export_spSelrozoDepartureSelectUnprocessedPreStageRecords_Result>("export_spSelrozoDepartureSelectUnprocessedPreStageRecords", maxRetryCountParameter);
        }
    
        /// <summary>
        /// Uses the same eleven parameter names and the same null handling as the arrival stage
        /// insert. Only the import name export_spSelrozoDepartureStageInsert differs, so a
        /// departure record sent through the arrival wrapper would reach the arrival import with no
        /// compile-time error.
        /// </summary>
        public ObjectResult<Nullable<decimal>> export_spSelrozoDepartureStageInsert(Nullable<int> preStageID, string locationCode, string railcar, string vIN, string dealerCode, string area, string zone, string row, string bay, Nullable<System.DateTime> eventDate, string sCAC)
        {
            ObjectParameter preStageIDParameter;
            if (preStageID.HasValue)
            {
                // A preStageID from a departure pre-stage row belongs here. This wrapper does not
                // check which kind of row the id came from.
                preStageIDParameter = new ObjectParameter("PreStageID", preStageID);
            }
            else
            {
                preStageIDParameter = new ObjectParameter("PreStageID", typeof(int));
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
    
            ObjectParameter railcarParameter;
            if (railcar != null)
            {
                railcarParameter = new ObjectParameter("Railcar", railcar);
            }
            else
            {
                railcarParameter = new ObjectParameter("Railcar", typeof(string));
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
    
            ObjectParameter dealerCodeParameter;
            if (dealerCode != null)
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", dealerCode);
            }
            else
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", typeof(string));
            }
    
            ObjectParameter areaParameter;
            if (area != null)
            {
                areaParameter = new ObjectParameter("Area", area);
            }
            else
            {
                areaParameter = new ObjectParameter("Area", typeof(string));
            }
    
            ObjectParameter zoneParameter;
            if (zone != null)
            {
                zoneParameter = new ObjectParameter("Zone", zone);
            }
            else
            {
                zoneParameter = new ObjectParameter("Zone", typeof(string));
            }
    
            ObjectParameter rowParameter;
            if (row != null)
            {
                rowParameter = new ObjectParameter("Row", row);
            }
            else
            {
                rowParameter = new ObjectParameter("Row", typeof(string));
            }
    
            ObjectParameter bayParameter;
            if (bay != null)
            {
                bayParameter = new ObjectParameter("Bay", bay);
            }
            else
            {
                bayParameter = new ObjectParameter("Bay", typeof(string));
            }
    
            ObjectParameter eventDateParameter;
            if (eventDate.HasValue)
            {
                // The event date is forwarded as supplied, with no conversion.
                eventDateParameter = new ObjectParameter("EventDate", eventDate);
            }
            else
            {
                eventDateParameter = new ObjectParameter("EventDate", typeof(System.DateTime));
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
    
            // The parameter order mirrors the method signature. The decimal? result is returned
            // unread.
            return ExecuteFunction<Nullable<decimal>>("export_spSelrozoDepartureStageInsert", preStageIDParameter, locationCodeParameter, railcarParameter, vINParameter, dealerCodeParameter, areaParameter, zoneParameter, rowParameter, bayParameter, eventDateParameter, sCACParameter);
        }
    
        /// <summary>
        /// Departure counterpart of the unbatched batch-id update. It sends a single EDIBatchID,
        /// with NULL when the id is null.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spSelrozoDepartureUpdateUnbatchedEDIBatchID(Nullable<int> eDIBatchID)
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
    
            // Only the import name differs from the arrival version. The result is int? values.
            return ExecuteFunction<Nullable<int>>("export_spSelrozoDepartureUpdateUnbatchedEDIBatchID", eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Runs export_spLornerenCheckDataStageInsert with a VIN, three optional dates and four
        /// text fields. Unlike the Selrozo stage inserts, it returns int? values rather than
        /// decimal?. Each date is handled independently: a tracking date with a null loading date
        /// sends one DateTime and one NULL.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spLornerenCheckDataStageInsert(string vIN, Nullable<System.DateTime> trackingDate, string secondMileCarrier, Nullable<System.DateTime> loadingDate, string currentCity, string exactLocation, Nullable<System.DateTime> revisedETA, string remarks)
        {
            ObjectParameter vINParameter;
            if (vIN != null)
            {
                // The VIN is sent unchanged, and null becomes a NULL string.
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            ObjectParameter trackingDateParameter;
            if (trackingDate.HasValue)
            {
                trackingDateParameter = new ObjectParameter("TrackingDate", trackingDate);
            }
            else
            {
                trackingDateParameter = new ObjectParameter("TrackingDate", typeof(System.DateTime));
            }
    
            ObjectParameter secondMileCarrierParameter;
            // The carrier text is forwarded as given, with no lookup.
            if (secondMileCarrier != null)
            {
                secondMileCarrierParameter = new ObjectParameter("SecondMileCarrier", secondMileCarrier);
            }
            else
            {
                secondMileCarrierParameter = new ObjectParameter("SecondMileCarrier", typeof(string));
            }
    
            ObjectParameter loadingDateParameter;
            if (loadingDate.HasValue)
            {
                // The loading date is optional and independent of the tracking date. No ordering
                // between the two dates is checked.
                loadingDateParameter = new ObjectParameter("LoadingDate", loadingDate);
            }
            else
            {
                loadingDateParameter = new ObjectParameter("LoadingDate", typeof(System.DateTime));
            }
    
            ObjectParameter currentCityParameter;
            if (currentCity != null)
            {
                // CurrentCity and ExactLocation are separate free-text values, and either can be
                // null.
                currentCityParameter = new ObjectParameter("CurrentCity", currentCity);
            }
            else
            {
                currentCityParameter = new ObjectParameter("CurrentCity", typeof(string));
            }
    
            ObjectParameter exactLocationParameter;
            if (exactLocation != null)
            {
                exactLocationParameter = new ObjectParameter("ExactLocation", exactLocation);
            }
            else
            {
                exactLocationParameter = new ObjectParameter("ExactLocation", typeof(string));
            }
    
            ObjectParameter revisedETAParameter;
            // RevisedETA is optional. A missing value is sent as a NULL typed as DateTime.
            if (revisedETA.HasValue)
            {
                revisedETAParameter = new ObjectParameter("RevisedETA", revisedETA);
            }
            else
            {
                revisedETAParameter = new ObjectParameter("RevisedETA", typeof(System.DateTime));
            }
    
            ObjectParameter remarksParameter;
            if (remarks != null)
            {
                // Remarks text is passed without length checking. An empty string is sent as
                // empty, not NULL.
                remarksParameter = new ObjectParameter("Remarks", remarks);
            }
            else
            {
                remarksParameter = new ObjectParameter("Remarks", typeof(string));
            }
    
            // The eight parameters go in one call. The int? result is returned unread.
            return ExecuteFunction<Nullable<int>>("export_spLornerenCheckDataStageInsert", vINParameter, trackingDateParameter, secondMileCarrierParameter, loadingDateParameter, currentCityParameter, exactLocationParameter, revisedETAParameter, remarksParameter);
        }
    
        /// <summary>
        /// Runs export_spLornerenCheckDataStageSelectByEDIBatchID for one batch id and maps the
        /// rows to export_spLornerenCheckDataStageSelectByEDIBatchID_Result2. Rows are read lazily
        /// as the result is enumerated, and only once.
        /// </summary>
        public ObjectResult<export_spLornerenCheckDataStageSelectByEDIBatchID_Result2> export_spLornerenCheckDataStageSelectByEDIBatchID(Nullable<int> eDIBatchID)
        {
            ObjectParameter eDIBatchIDParameter;
            if (eDIBatchID.HasValue)
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
            }
            else
            {
                // A null batch id still runs the import, with NULL as EDIBatchID.
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
            }
    
            // The generic argument sets the row type that each returned row is materialized into.
            return ExecuteFunction<export_spLornerenCheckDataStageSelectByEDIBatchID_Result2>("export_spLornerenCheckDataStageSelectByEDIBatchID", eDIBatchIDParameter);
        }
    
        /// <summary>
        /// Runs export_spDamagePreventionInspectionStageBatchByEDIPartnerID with a partner id, a
        /// batch id and a routing matrix id. Each is an optional int handled on its own, and the
        /// method returns int? values.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spDamagePreventionInspectionStageBatchByEDIPartnerID(Nullable<int> eDIPartnerID, Nullable<int> eDIBatchID, Nullable<int> damagePreventionRoutingMatrixID)
        {
            ObjectParameter eDIPartnerIDParameter;
            if (eDIPartnerID.HasValue)
            {
                // The partner id is boxed to a plain int when present.
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", typeof(int));
            }
    
            ObjectParameter eDIBatchIDParameter;
            if (eDIBatchID.HasValue)
            {
                // The batch id is independent of the partner id. Any combination of supplied and
                // null ids is forwarded without checks.
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
            }
            else
            {
                eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
            }
    
            ObjectParameter damagePreventionRoutingMatrixIDParameter;
            if (damagePreventionRoutingMatrixID.HasValue)
            {
                // The routing matrix id is the third int. When it is null it is sent as NULL, like
                // the other two.
                damagePreventionRoutingMatrixIDParameter = new ObjectParameter("DamagePreventionRoutingMatrixID", damagePreventionRoutingMatrixID);
            }
            else
            {
                damagePreventionRoutingMatrixIDParameter = new ObjectParameter("DamagePreventionRoutingMatrixID", typeof(int));
            }
    
            // All three ids are sent in one call, in signature order.
            return ExecuteFunction<Nullable<int>>("export_spDamagePreventionInspectionStageBatchByEDIPartnerID", eDIPartnerIDParameter, eDIBatchIDParameter, damagePreventionRoutingMatrixIDParameter);
        }
    
        /// <summary>
        /// Runs export_spDamagePreventionInspectionStageUnbatchedCountByEDIPartnerID for one
        /// partner id. Unlike the arrival and departure count wrappers, its rows map to a dedicated
        /// _Result type rather than a bare int?.
        /// </summary>
        public ObjectResult<export_spDamagePreventionInspectionStageUnbatchedCountByEDIPartnerID_Result> export_spDamagePreventionInspectionStageUnbatchedCountByEDIPartnerID(Nullable<int> eDIPartnerID)
        {
            ObjectParameter eDIPartnerIDParameter;
            if (eDIPartnerID.HasValue)
            {
                // The partner id is the only filter passed. A null id is sent as NULL in the
                // branch below.
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", typeof(int));
            }
    
            // The return type is the import-specific result class and can be enumerated only once.
            return ExecuteFunction<export_spDamagePreventionInspectionStageUnbatchedCountByEDIPartnerID_Result>("export_spDamagePreventionInspectionStageUnbatchedCountByEDIPartnerID", eDIPartnerIDParameter);
        }
    
        /// <summary>
        /// Runs export_spLanrilioRepuveAckStageInsert with seven strings and returns decimal?
        /// values. Each string is checked only against null, so empty strings are sent as empty
        /// text.
        /// </summary>
        public ObjectResult<Nullable<decimal>> export_spLanrilioRepuveAckStageInsert(string vIN, string sequentialTagNumber, string iDTag, string dateOfProcess, string hourOfProcess, string statusOfProcess, string descriptionOfError)
        {
            ObjectParameter vINParameter;
            if (vIN != null)
            {
                // The VIN is forwarded unchanged, with no format check.
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            ObjectParameter sequentialTagNumberParameter;
            if (sequentialTagNumber != null)
            {
                // SequentialTagNumber and IDTag are separate strings. Either can be supplied
                // without the other.
                sequentialTagNumberParameter = new ObjectParameter("SequentialTagNumber", sequentialTagNumber);
            }
            else
            {
                sequentialTagNumberParameter = new ObjectParameter("SequentialTagNumber", typeof(string));
            }
    
            ObjectParameter iDTagParameter;
            if (iDTag != null)
            {
                iDTagParameter = new ObjectParameter("IDTag", iDTag);
            }
            else
            {
                iDTagParameter = new ObjectParameter("IDTag", typeof(string));
            }
    
            ObjectParameter dateOfProcessParameter;
            if (dateOfProcess != null)
            {
                // The date of process stays a string. It is not parsed here, so any format the
                // caller holds reaches the import unchanged.
                dateOfProcessParameter = new ObjectParameter("DateOfProcess", dateOfProcess);
            }
            else
            {
                dateOfProcessParameter = new ObjectParameter("DateOfProcess", typeof(string));
            }
    
            ObjectParameter hourOfProcessParameter;
            if (hourOfProcess != null)
            {
                // The hour of process is also a string and is not parsed or range-checked.
                hourOfProcessParameter = new ObjectParameter("HourOfProcess", hourOfProcess);
            }
            else
            {
                hourOfProcessParameter = new ObjectParameter("HourOfProcess", typeof(string));
            }
    
            ObjectParameter statusOfProcessParameter;
            if (statusOfProcess != null)
            {
                // The status text is forwarded as is. No set of allowed values is enforced here.
                statusOfProcessParameter = new ObjectParameter("StatusOfProcess", statusOfProcess);
            }
            else
            {
                statusOfProcessParameter = new ObjectParameter("StatusOfProcess", typeof(string));
            }
    
            ObjectParameter descriptionOfErrorParameter;
            if (descriptionOfError != null)
            {
                // The error description is optional. A null value is sent as a NULL string.
                descriptionOfErrorParameter = new ObjectParameter("DescriptionOfError", descriptionOfError);
            }
            else
            {
                descriptionOfErrorParameter = new ObjectParameter("DescriptionOfError", typeof(string));
            }
    
            // Seven parameters go in one call. The decimal? result is returned unread.
            return ExecuteFunction<Nullable<decimal>>("export_spLanrilioRepuveAckStageInsert", vINParameter, sequentialTagNumberParameter, iDTagParameter, dateOfProcessParameter, hourOfProcessParameter, statusOfProcessParameter, descriptionOfErrorParameter);
        }

        
        /// <summary>
        /// Runs export_spSelrozoDeMexicoExportDocumentDetailStageInsert with twenty-three
        /// parameters: four optional ints, four optional decimals and fifteen strings. Each
        /// argument is converted on its own with the same null rule, so a detail row can be sent
        /// with any subset of values missing. The import returns int? values.
        /// </summary>
        public ObjectResult<Nullable<int>> export_spSelrozoDeMexicoExportDocumentDetailStageInsert(Nullable<int> selrozoDeMexicoExportDocumentHeaderStageID, Nullable<int> selrozoDeMexicoArticle23PreStageID, string invoiceNumber, string modeIdentifier, string vIN, Nullable<int> modelYear, string bodyStyle, string englishDescription, string spanishDescription, string dealerCode, string dealerName, string dealerAddress, string dealerCity, string dealerState, Nullable<int> weight, Nullable<decimal> invoicePriceOfVIN, string currencyCode, Nullable<decimal> inlandFreightCharge, Nullable<decimal> oceanFreightCharge, Nullable<decimal> insuranceCharge, string finalDestinationPort, string brand, string caseNumber)
        {
            ObjectParameter selrozoDeMexicoExportDocumentHeaderStageIDParameter;
            if (selrozoDeMexicoExportDocumentHeaderStageID.HasValue)
            {
                // The header stage id is boxed to a plain int when present.
                selrozoDeMexicoExportDocumentHeaderStageIDParameter = new ObjectParameter("SelrozoDeMexicoExportDocumentHeaderStageID", selrozoDeMexicoExportDocumentHeaderStageID);
            }
            else
            {
                selrozoDeMexicoExportDocumentHeaderStageIDParameter = new ObjectParameter("SelrozoDeMexicoExportDocumentHeaderStageID", typeof(int));
            }
    
            ObjectParameter selrozoDeMexicoArticle23PreStageIDParameter;
            // The pre-stage id is checked independently of the header id. A detail can be sent
            // with one, both or neither, and each missing one becomes NULL.
            if (selrozoDeMexicoArticle23PreStageID.HasValue)
            {
                selrozoDeMexicoArticle23PreStageIDParameter = new ObjectParameter("SelrozoDeMexicoArticle23PreStageID", selrozoDeMexicoArticle23PreStageID);
            }
            else
            {
                selrozoDeMexicoArticle23PreStageIDParameter = new ObjectParameter("SelrozoDeMexicoArticle23PreStageID", typeof(int));
            }
    
            ObjectParameter invoiceNumberParameter;
            if (invoiceNumber != null)
            {
                // The invoice number is sent as text, so leading zeros in it are kept.
                invoiceNumberParameter = new ObjectParameter("InvoiceNumber", invoiceNumber);
            }
            else
            {
                invoiceNumberParameter = new ObjectParameter("InvoiceNumber", typeof(string));
            }
    
            ObjectParameter modeIdentifierParameter;
            if (modeIdentifier != null)
            {
                // The mode identifier is forwarded unchanged, with no check against any list of
                // modes.
                modeIdentifierParameter = new ObjectParameter("ModeIdentifier", modeIdentifier);
            }
            else
            {
                modeIdentifierParameter = new ObjectParameter("ModeIdentifier", typeof(string));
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
    
            ObjectParameter modelYearParameter;
            // The model year is an int. When it is missing, it is sent as a NULL typed as int.
            if (modelYear.HasValue)
            {
                modelYearParameter = new ObjectParameter("ModelYear", modelYear);
            }
            else
            {
                modelYearParameter = new ObjectParameter("ModelYear", typeof(int));
            }
    
            ObjectParameter bodyStyleParameter;
            if (bodyStyle != null)
            {
                bodyStyleParameter = new ObjectParameter("BodyStyle", bodyStyle);
            }
            else
            {
                bodyStyleParameter = new ObjectParameter("BodyStyle", typeof(string));
            }
    
            ObjectParameter englishDescriptionParameter;
            if (englishDescription != null)
            {
                // The English and Spanish descriptions are independent strings, and either can be
                // null.
                englishDescriptionParameter = new ObjectParameter("EnglishDescription", englishDescription);
            }
            else
            {
                englishDescriptionParameter = new ObjectParameter("EnglishDescription", typeof(string));
            }
    
            ObjectParameter spanishDescriptionParameter;
            if (spanishDescription != null)
            {
                spanishDescriptionParameter = new ObjectParameter("SpanishDescription", spanishDescription);
            }
            else
            {
                spanishDescriptionParameter = new ObjectParameter("SpanishDescription", typeof(string));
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
    
            ObjectParameter dealerNameParameter;
            if (dealerName != null)
            {
                // The dealer name, address, city and state are four separate strings, each with
                // its own null check.
                dealerNameParameter = new ObjectParameter("DealerName", dealerName);
            }
            else
            {
                dealerNameParameter = new ObjectParameter("DealerName", typeof(string));
            }
    
            ObjectParameter dealerAddressParameter;
            if (dealerAddress != null)
            {
                dealerAddressParameter = new ObjectParameter("DealerAddress", dealerAddress);
            }
            else
            {
                dealerAddressParameter = new ObjectParameter("DealerAddress", typeof(string));
            }
    
            ObjectParameter dealerCityParameter;
            if (dealerCity != null)
            {
                dealerCityParameter = new ObjectParameter("DealerCity", dealerCity);
            }
            else
            {
                dealerCityParameter = new ObjectParameter("DealerCity", typeof(string));
            }
    
            ObjectParameter dealerStateParameter;
            if (dealerState != null)
            {
                dealerStateParameter = new ObjectParameter("DealerState", dealerState);
            }
            else
            {
                dealerStateParameter = new ObjectParameter("DealerState", typeof(string));
            }
    
            ObjectParameter weightParameter;
            // Weight is an int with no range check. A weight of 0 has a value and is sent as 0,
            // not NULL.
            if (weight.HasValue)
            {
                weightParameter = new ObjectParameter("Weight", weight);
            }
            else
            {
                weightParameter = new ObjectParameter("Weight", typeof(int));
            }
    
            ObjectParameter invoicePriceOfVINParameter;
            // A decimal is passed without rounding in this wrapper, so 1234.567m is sent as
            // 1234.567m.
            if (invoicePriceOfVIN.HasValue)
            {
                invoicePriceOfVINParameter = new ObjectParameter("InvoicePriceOfVIN", invoicePriceOfVIN);
            }
            else
            {
                invoicePriceOfVINParameter = new ObjectParameter("InvoicePriceOfVIN", typeof(decimal));
            }
    
            ObjectParameter currencyCodeParameter;
            if (currencyCode != null)
            {
                // The currency code is forwarded as text and not validated.
                currencyCodeParameter = new ObjectParameter("CurrencyCode", currencyCode);
            }
            else
            {
                currencyCodeParameter = new ObjectParameter("CurrencyCode", typeof(string));
            }
    
            ObjectParameter inlandFreightChargeParameter;
            if (inlandFreightCharge.HasValue)
            {
                // A zero charge (0m) has a value and is sent as 0, while null is sent as NULL.
                // Callers must choose which of the two they mean.
                inlandFreightChargeParameter = new ObjectParameter("InlandFreightCharge", inlandFreightCharge);
            }
            else
            {
                inlandFreightChargeParameter = new ObjectParameter("InlandFreightCharge", typeof(decimal));
            }
    
            ObjectParameter oceanFreightChargeParameter;
            if (oceanFreightCharge.HasValue)
            {
                // The ocean freight charge follows the same rule: 0m is a value and null is NULL.
                oceanFreightChargeParameter = new ObjectParameter("OceanFreightCharge", oceanFreightCharge);
            }
            else
            {
                oceanFreightChargeParameter = new ObjectParameter("OceanFreightCharge", typeof(decimal));
            }
    
            ObjectParameter insuranceChargeParameter;
            if (insuranceCharge.HasValue)
            {
                // The insurance charge is the last of the four decimals and uses the same null
                // rule.
                insuranceChargeParameter = new ObjectParameter("InsuranceCharge", insuranceCharge);
            }
            else
            {
                insuranceChargeParameter = new ObjectParameter("InsuranceCharge", typeof(decimal));
            }
    
            ObjectParameter finalDestinationPortParameter;
            if (finalDestinationPort != null)
            {
                // The final destination port is free text passed unchanged.
                finalDestinationPortParameter = new ObjectParameter("FinalDestinationPort", finalDestinationPort);
            }
            else
            {
                finalDestinationPortParameter = new ObjectParameter("FinalDestinationPort", typeof(string));
            }
    
            ObjectParameter brandParameter;
            if (brand != null)
            {
                // Brand and CaseNumber are the last two strings, each forwarded as given or as
                // NULL.
                brandParameter = new ObjectParameter("Brand", brand);
            }
            else
            {
                brandParameter = new ObjectParameter("Brand", typeof(string));
            }
    
            ObjectParameter caseNumberParameter;
            if (caseNumber != null)
            {
                caseNumberParameter = new ObjectParameter("CaseNumber", caseNumber);
            }
            else
            {
                caseNumberParameter = new ObjectParameter("CaseNumber", typeof(string));
            }
    
            // All twenty-three parameters go in one call, in signature order. The int? result is
            // returned unread.
            return ExecuteFunction<Nullable<int>>("export_spSelrozoDeMexicoExportDocumentDetailStageInsert", selrozoDeMexicoExportDocumentHeaderStageIDParameter, selrozoDeMexicoArticle23PreStageIDParameter, invoiceNumberParameter, modeIdentifierParameter, vINParameter, modelYearParameter, bodyStyleParameter, englishDescriptionParameter, spanishDescriptionParameter, dealerCodeParameter, dealerNameParameter, dealerAddressParameter, dealerCityParameter, dealerStateParameter, weightParameter, invoicePriceOfVINParameter, currencyCodeParameter, inlandFreightChargeParameter, oceanFreightChargeParameter, insuranceChargeParameter, finalDestinationPortParameter, brandParameter, caseNumberParameter);
        }
        #endregion
    }
}

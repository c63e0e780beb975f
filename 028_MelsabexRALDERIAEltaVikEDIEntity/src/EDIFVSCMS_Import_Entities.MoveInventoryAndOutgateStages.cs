/*
 * Runs the accessorization, billable-move, drive-away, inventory and outgate staging stored
 * procedures through the partial EDIFVSCMS_Import_Entities context. Each method wraps every
 * argument in a named ObjectParameter, using a typed parameter with no value when the argument is
 * null, and passes them all to the inherited ExecuteFunction under the function-import name. The
 * five insert methods return a sequence of nullable decimals. The three select methods take a
 * retry limit and return rows as generated result types. Nothing is kept between calls apart from
 * the context itself, and each returned ObjectResult must be enumerated to read its data.
 */
using System;
using System.Data.Objects;
using Melsabex.RALDERIA.EltaVik.EDI.Entity;

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    public partial class EDIFVSCMS_Import_Entities : BaseContext
    {
    
        /// <summary>
        /// Calls import_spAccessorizationStageInsert with fifteen arguments and returns what it
        /// produces as an ObjectResult of nullable decimals. ExecuteFunction runs the procedure
        /// during this call, so a database error is raised here rather than later. The decimal
        /// values are read only when the caller enumerates the result, and an ObjectResult can be
        /// enumerated only once. A null element means the procedure returned a null in that column.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spAccessorizationStageInsert(Nullable<int> casperSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, string vINToken, Nullable<int> eventTypeID, string customerOptionCode, Nullable<int> customerOptionActionID, string partNumber, Nullable<decimal> reading, Nullable<int> eventSourceID, Nullable<int> dQCReprocessCount)
        {
            // Every argument follows this pattern. With a value, the parameter carries it. With
            // null, the Type overload creates a parameter that has a declared type but no value,
            // so the procedure still receives it as a database null and EF knows its type, which a
            // bare null could not supply. For example, casperSourceID = 42 sends 42, while
            // casperSourceID = null sends an Int32 null.
            var casperSourceIDParameter = casperSourceID.HasValue ?
                new ObjectParameter("CasperSourceID", casperSourceID) :
                new ObjectParameter("CasperSourceID", typeof(int));
    
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            // WorkDate is sent exactly as given. No time part is stripped and no kind or offset is
            // applied here, so any normalising must happen before the call or inside the
            // procedure.
            var workDateParameter = workDate.HasValue ?
                new ObjectParameter("WorkDate", workDate) :
                new ObjectParameter("WorkDate", typeof(global::System.DateTime));
    
            var shiftParameter = shift.HasValue ?
                new ObjectParameter("Shift", shift) :
                new ObjectParameter("Shift", typeof(int));
    
            // @operator escapes the C# keyword. String arguments are checked against null only, so
            // an empty string "" is passed through as an empty string, not as a database null.
            var operatorParameter = @operator != null ?
                new ObjectParameter("Operator", @operator) :
                new ObjectParameter("Operator", typeof(string));
    
            var eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof(global::System.DateTime));
    
            // TZOffset is a decimal, so a fractional offset such as 5.5 passes unchanged. No
            // conversion or range check happens here.
            var tZOffsetParameter = tZOffset.HasValue ?
                new ObjectParameter("TZOffset", tZOffset) :
                new ObjectParameter("TZOffset", typeof(decimal));
    
            // This method names the parameter VINToken, while the other staging inserts use
            // VinToken. Each name must match the model's function-import parameter as written, so
            // keep the spelling when editing.
            var vINTokenParameter = vINToken != null ?
                new ObjectParameter("VINToken", vINToken) :
                new ObjectParameter("VINToken", typeof(string));
    
            var eventTypeIDParameter = eventTypeID.HasValue ?
                new ObjectParameter("EventTypeID", eventTypeID) :
                new ObjectParameter("EventTypeID", typeof(int));
    
            var customerOptionCodeParameter = customerOptionCode != null ?
                new ObjectParameter("CustomerOptionCode", customerOptionCode) :
                new ObjectParameter("CustomerOptionCode", typeof(string));
    
            var customerOptionActionIDParameter = customerOptionActionID.HasValue ?
                new ObjectParameter("CustomerOptionActionID", customerOptionActionID) :
                new ObjectParameter("CustomerOptionActionID", typeof(int));
    
            var partNumberParameter = partNumber != null ?
                new ObjectParameter("PartNumber", partNumber) :
                new ObjectParameter("PartNumber", typeof(string));
    
            // Zero is a real value for Reading, as it is for every nullable number here. A Reading
            // of 0 is sent as 0, and only a missing value becomes a database null.
            var readingParameter = reading.HasValue ?
                new ObjectParameter("Reading", reading) :
                new ObjectParameter("Reading", typeof(decimal));
    
            var eventSourceIDParameter = eventSourceID.HasValue ?
                new ObjectParameter("EventSourceID", eventSourceID) :
                new ObjectParameter("EventSourceID", typeof(int));
    
            var dQCReprocessCountParameter = dQCReprocessCount.HasValue ?
                new ObjectParameter("DQCReprocessCount", dQCReprocessCount) :
                new ObjectParameter("DQCReprocessCount", typeof(int));
    
            // The procedure name must match a function import declared in the model.
            // ExecuteFunction builds the command from that definition and binds these
            // ObjectParameters to it by name, then maps the result column to Nullable<decimal>.
            return this.ExecuteFunction<Nullable<decimal>>("import_spAccessorizationStageInsert", casperSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, vINTokenParameter, eventTypeIDParameter, customerOptionCodeParameter, customerOptionActionIDParameter, partNumberParameter, readingParameter, eventSourceIDParameter, dQCReprocessCountParameter);
        }
    
        /// <summary>
        /// Calls import_spBillableMoveStageInsert. Its fourteen arguments match
        /// import_spInventoryStageInsert in name, type and sequence, and only the procedure invoked
        /// differs. The result is an ObjectResult of nullable decimals, readable once by
        /// enumeration.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spBillableMoveStageInsert(Nullable<int> casperSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, string vinToken, Nullable<int> parkZoneID, string bayLocation, Nullable<int> statusID, Nullable<int> eventTypeID, Nullable<int> eventSourceID, Nullable<int> dQCReprocessCount)
        {
            var casperSourceIDParameter = casperSourceID.HasValue ?
                new ObjectParameter("CasperSourceID", casperSourceID) :
                new ObjectParameter("CasperSourceID", typeof(int));
    
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            var workDateParameter = workDate.HasValue ?
                new ObjectParameter("WorkDate", workDate) :
                new ObjectParameter("WorkDate", typeof(global::System.DateTime));
    
            var shiftParameter = shift.HasValue ?
                new ObjectParameter("Shift", shift) :
                new ObjectParameter("Shift", typeof(int));
    
            // A null operator becomes a string-typed database null. An empty string stays an empty
            // string, so the procedure can tell the two apart.
            var operatorParameter = @operator != null ?
                new ObjectParameter("Operator", @operator) :
                new ObjectParameter("Operator", typeof(string));
    
            var eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof(global::System.DateTime));
    
            var tZOffsetParameter = tZOffset.HasValue ?
                new ObjectParameter("TZOffset", tZOffset) :
                new ObjectParameter("TZOffset", typeof(decimal));
    
            // The name here is VinToken, unlike the VINToken used in the accessorization insert.
            // Each string must match its own function import.
            var vinTokenParameter = vinToken != null ?
                new ObjectParameter("VinToken", vinToken) :
                new ObjectParameter("VinToken", typeof(string));
    
            // ParkZoneID and StatusID follow the integer pattern: 0 is sent as 0, and only null
            // becomes an Int32 database null.
            var parkZoneIDParameter = parkZoneID.HasValue ?
                new ObjectParameter("ParkZoneID", parkZoneID) :
                new ObjectParameter("ParkZoneID", typeof(int));
    
            // BayLocation is sent as given. No trimming or length check happens before it reaches
            // the procedure.
            var bayLocationParameter = bayLocation != null ?
                new ObjectParameter("BayLocation", bayLocation) :
                new ObjectParameter("BayLocation", typeof(string));
    
            var statusIDParameter = statusID.HasValue ?
                new ObjectParameter("StatusID", statusID) :
                new ObjectParameter("StatusID", typeof(int));
    
            var eventTypeIDParameter = eventTypeID.HasValue ?
                new ObjectParameter("EventTypeID", eventTypeID) :
                new ObjectParameter("EventTypeID", typeof(int));
    
            var eventSourceIDParameter = eventSourceID.HasValue ?
                new ObjectParameter("EventSourceID", eventSourceID) :
                new ObjectParameter("EventSourceID", typeof(int));
    
            // DQCReprocessCount is passed through unchanged. A null sends an Int32 database null
            // rather than 0, so the procedure can tell a missing count from a count of zero.
            var dQCReprocessCountParameter = dQCReprocessCount.HasValue ?
                new ObjectParameter("DQCReprocessCount", dQCReprocessCount) :
                new ObjectParameter("DQCReprocessCount", typeof(int));
    
            // Argument order in this call mirrors the method signature. ExecuteFunction runs the
            // procedure immediately, and the caller enumerates the returned values once.
            return this.ExecuteFunction<Nullable<decimal>>("import_spBillableMoveStageInsert", casperSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, vinTokenParameter, parkZoneIDParameter, bayLocationParameter, statusIDParameter, eventTypeIDParameter, eventSourceIDParameter, dQCReprocessCountParameter);
        }
    
        /// <summary>
        /// Runs import_spBillableMoveStageSelectUnprocessedRecords with a single argument. Each
        /// returned row is materialised into an
        /// import_spBillableMoveStageSelectUnprocessedRecords_Result object as the caller
        /// enumerates. All row selection happens in the procedure, so this method does not check
        /// maxRetryCount's range or limit how many rows come back.
        /// </summary>
        public ObjectResult<import_spBillableMoveStageSelectUnprocessedRecords_Result> import_spBillableMoveStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            // A null maxRetryCount is not replaced by a default. It reaches the procedure as an
            // Int32 database null, and the procedure decides how that null affects selection.
            var maxRetryCountParameter = maxRetryCount.HasValue ?
                new ObjectParameter("MaxRetryCount", maxRetryCount) :
                new ObjectParameter("MaxRetryCount", typeof(int));
    
            // The type argument must match the result shape the model maps for this function
            // import, otherwise materialising the rows fails.
            return this.ExecuteFunction<import_spBillableMoveStageSelectUnprocessedRecords_Result>("import_spBillableMoveStageSelectUnprocessedRecords", maxRetryCountParameter);
        }
    
        /// <summary>
        /// Calls import_spDriveAwayStageInsert with sixteen arguments, in an order unlike the other
        /// inserts. VIN comes straight after casperSourceID, locationID and workDate come near the
        /// end, and driver and plateNumber come last. Callers passing positional arguments must
        /// follow this list, not the pattern of the other insert methods. The result is a once-only
        /// sequence of nullable decimals.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spDriveAwayStageInsert(Nullable<int> casperSourceID, string vIN, Nullable<int> eventTypeID, Nullable<int> carrierID, Nullable<int> originLocationID, Nullable<int> destinationLocationID, Nullable<global::System.DateTime> eventDate, string @operator, Nullable<int> shift, Nullable<decimal> tZOffset, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> eventSourceID, Nullable<int> dQCReprocessCount, string driver, string plateNumber)
        {
            var casperSourceIDParameter = casperSourceID.HasValue ?
                new ObjectParameter("CasperSourceID", casperSourceID) :
                new ObjectParameter("CasperSourceID", typeof(int));
    
            // This method takes a plain VIN rather than a VIN token. It is sent under the model
            // parameter name VIN, with the same null-only check as the other strings.
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));
    
            var eventTypeIDParameter = eventTypeID.HasValue ?
                new ObjectParameter("EventTypeID", eventTypeID) :
                new ObjectParameter("EventTypeID", typeof(int));
    
            var carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("CarrierID", carrierID) :
                new ObjectParameter("CarrierID", typeof(int));
    
            // OriginLocationID, DestinationLocationID and the later LocationID are sent
            // independently. None is checked against the others here, so a null in one does not
            // affect the rest.
            var originLocationIDParameter = originLocationID.HasValue ?
                new ObjectParameter("OriginLocationID", originLocationID) :
                new ObjectParameter("OriginLocationID", typeof(int));
    
            var destinationLocationIDParameter = destinationLocationID.HasValue ?
                new ObjectParameter("DestinationLocationID", destinationLocationID) :
                new ObjectParameter("DestinationLocationID", typeof(int));
    
            var eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof(global::System.DateTime));
    
            var operatorParameter = @operator != null ?
                new ObjectParameter("Operator", @operator) :
                new ObjectParameter("Operator", typeof(string));
    
            var shiftParameter = shift.HasValue ?
                new ObjectParameter("Shift", shift) :
                new ObjectParameter("Shift", typeof(int));
    
            // TZOffset sits between shift and locationID in this signature. A caller copying
            // argument order from another insert would shift values into the wrong slots, and that
            // is caught by the compiler only when the types differ.
            var tZOffsetParameter = tZOffset.HasValue ?
                new ObjectParameter("TZOffset", tZOffset) :
                new ObjectParameter("TZOffset", typeof(decimal));
    
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            var workDateParameter = workDate.HasValue ?
                new ObjectParameter("WorkDate", workDate) :
                new ObjectParameter("WorkDate", typeof(global::System.DateTime));
    
            var eventSourceIDParameter = eventSourceID.HasValue ?
                new ObjectParameter("EventSourceID", eventSourceID) :
                new ObjectParameter("EventSourceID", typeof(int));
    
            var dQCReprocessCountParameter = dQCReprocessCount.HasValue ?
                new ObjectParameter("DQCReprocessCount", dQCReprocessCount) :
                new ObjectParameter("DQCReprocessCount", typeof(int));
    
            // Driver and PlateNumber use the same null-only check as the other strings, so an
            // empty or whitespace-only value is sent exactly as given.
            var driverParameter = driver != null ?
                new ObjectParameter("Driver", driver) :
                new ObjectParameter("Driver", typeof(string));
    
            var plateNumberParameter = plateNumber != null ?
                new ObjectParameter("PlateNumber", plateNumber) :
                new ObjectParameter("PlateNumber", typeof(string));
    
            // Parameters are listed in this method's own signature order. ExecuteFunction runs the
            // procedure here, and the caller enumerates the returned decimals once.
            return this.ExecuteFunction<Nullable<decimal>>("import_spDriveAwayStageInsert", casperSourceIDParameter, vINParameter, eventTypeIDParameter, carrierIDParameter, originLocationIDParameter, destinationLocationIDParameter, eventDateParameter, operatorParameter, shiftParameter, tZOffsetParameter, locationIDParameter, workDateParameter, eventSourceIDParameter, dQCReprocessCountParameter, driverParameter, plateNumberParameter);
        }
    
        /// <summary>
        /// Calls import_spInventoryStageInsert with the same fourteen arguments, in the same
        /// sequence, as import_spBillableMoveStageInsert. It returns a once-only ObjectResult of
        /// nullable decimals.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spInventoryStageInsert(Nullable<int> casperSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, string vinToken, Nullable<int> parkZoneID, string bayLocation, Nullable<int> statusID, Nullable<int> eventTypeID, Nullable<int> eventSourceID, Nullable<int> dQCReprocessCount)
        {
            var casperSourceIDParameter = casperSourceID.HasValue ?
                new ObjectParameter("CasperSourceID", casperSourceID) :
                new ObjectParameter("CasperSourceID", typeof(int));
    
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            var workDateParameter = workDate.HasValue ?
                new ObjectParameter("WorkDate", workDate) :
                new ObjectParameter("WorkDate", typeof(global::System.DateTime));
    
            var shiftParameter = shift.HasValue ?
                new ObjectParameter("Shift", shift) :
                new ObjectParameter("Shift", typeof(int));
    
            var operatorParameter = @operator != null ?
                new ObjectParameter("Operator", @operator) :
                new ObjectParameter("Operator", typeof(string));
    
            var eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof(global::System.DateTime));
    
            var tZOffsetParameter = tZOffset.HasValue ?
                new ObjectParameter("TZOffset", tZOffset) :
                new ObjectParameter("TZOffset", typeof(decimal));
    
            var vinTokenParameter = vinToken != null ?
                new ObjectParameter("VinToken", vinToken) :
                new ObjectParameter("VinToken", typeof(string));
    
            // ParkZoneID, BayLocation and StatusID are the fields that distinguish these two
            // location-style inserts from the outgate insert. Each is sent as given, with null
            // becoming a typed database null.
            var parkZoneIDParameter = parkZoneID.HasValue ?
                new ObjectParameter("ParkZoneID", parkZoneID) :
                new ObjectParameter("ParkZoneID", typeof(int));
    
            var bayLocationParameter = bayLocation != null ?
                new ObjectParameter("BayLocation", bayLocation) :
                new ObjectParameter("BayLocation", typeof(string));
    
            var statusIDParameter = statusID.HasValue ?
                new ObjectParameter("StatusID", statusID) :
                new ObjectParameter("StatusID", typeof(int));
    
            var eventTypeIDParameter = eventTypeID.HasValue ?
                new ObjectParameter("EventTypeID", eventTypeID) :
                new ObjectParameter("EventTypeID", typeof(int));
    
            var eventSourceIDParameter = eventSourceID.HasValue ?
                new ObjectParameter("EventSourceID", eventSourceID) :
                new ObjectParameter("EventSourceID", typeof(int));
    
            var dQCReprocessCountParameter = dQCReprocessCount.HasValue ?
                new ObjectParameter("DQCReprocessCount", dQCReprocessCount) :
                new ObjectParameter("DQCReprocessCount", typeof(int));
    
            // A database error from the procedure is raised from this call. The result values are
            // read only when the returned sequence is enumerated.
            return this.ExecuteFunction<Nullable<decimal>>("import_spInventoryStageInsert", casperSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, vinTokenParameter, parkZoneIDParameter, bayLocationParameter, statusIDParameter, eventTypeIDParameter, eventSourceIDParameter, dQCReprocessCountParameter);
        }
    
        /// <summary>
        /// Runs import_spInventoryStageSelectUnprocessedRecords and returns its rows as
        /// import_spInventoryStageSelectUnprocessedRecords_Result objects. Like the other two
        /// select methods, it sends only the retry limit and leaves all filtering to the procedure.
        /// </summary>
        public ObjectResult<import_spInventoryStageSelectUnprocessedRecords_Result> import_spInventoryStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            // A null maxRetryCount reaches the procedure as an Int32 database null. No fallback
            // value is substituted.
            var maxRetryCountParameter = maxRetryCount.HasValue ?
                new ObjectParameter("MaxRetryCount", maxRetryCount) :
                new ObjectParameter("MaxRetryCount", typeof(int));
    
            // The rows stream from the open result as the caller enumerates, so the ObjectResult
            // should be read fully or disposed before the context is disposed.
            return this.ExecuteFunction<import_spInventoryStageSelectUnprocessedRecords_Result>("import_spInventoryStageSelectUnprocessedRecords", maxRetryCountParameter);
        }
    
        /// <summary>
        /// Calls import_spOutgateStageInsert with fourteen arguments. The first eight match the
        /// location-style inserts. Possessor, carrierID and comments then take the place of
        /// parkZoneID, bayLocation and statusID, and eventTypeID, eventSourceID and
        /// dQCReprocessCount follow as before.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spOutgateStageInsert(Nullable<int> casperSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, string vinToken, string possessor, Nullable<int> carrierID, string comments, Nullable<int> eventTypeID, Nullable<int> eventSourceID, Nullable<int> dQCReprocessCount)
        {
            var casperSourceIDParameter = casperSourceID.HasValue ?
                new ObjectParameter("CasperSourceID", casperSourceID) :
                new ObjectParameter("CasperSourceID", typeof(int));
    
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            var workDateParameter = workDate.HasValue ?
                new ObjectParameter("WorkDate", workDate) :
                new ObjectParameter("WorkDate", typeof(global::System.DateTime));
    
            var shiftParameter = shift.HasValue ?
                new ObjectParameter("Shift", shift) :
                new ObjectParameter("Shift", typeof(int));
    
            var operatorParameter = @operator != null ?
                new ObjectParameter("Operator", @operator) :
                new ObjectParameter("Operator", typeof(string));
    
            var eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof(global::System.DateTime));
    
            var tZOffsetParameter = tZOffset.HasValue ?
                new ObjectParameter("TZOffset", tZOffset) :
                new ObjectParameter("TZOffset", typeof(decimal));
    
            var vinTokenParameter = vinToken != null ?
                new ObjectParameter("VinToken", vinToken) :
                new ObjectParameter("VinToken", typeof(string));
    
            // Possessor is free text checked only against null, so "" is sent as an empty string.
            var possessorParameter = possessor != null ?
                new ObjectParameter("Possessor", possessor) :
                new ObjectParameter("Possessor", typeof(string));
    
            // CarrierID uses the integer pattern. A value of 0 is sent as 0, and null is sent as
            // an Int32 database null.
            var carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("CarrierID", carrierID) :
                new ObjectParameter("CarrierID", typeof(int));
    
            // Comments go to the procedure unchanged. No length limit or trimming is applied here,
            // so any limit is enforced by the database.
            var commentsParameter = comments != null ?
                new ObjectParameter("Comments", comments) :
                new ObjectParameter("Comments", typeof(string));
    
            var eventTypeIDParameter = eventTypeID.HasValue ?
                new ObjectParameter("EventTypeID", eventTypeID) :
                new ObjectParameter("EventTypeID", typeof(int));
    
            var eventSourceIDParameter = eventSourceID.HasValue ?
                new ObjectParameter("EventSourceID", eventSourceID) :
                new ObjectParameter("EventSourceID", typeof(int));
    
            var dQCReprocessCountParameter = dQCReprocessCount.HasValue ?
                new ObjectParameter("DQCReprocessCount", dQCReprocessCount) :
                new ObjectParameter("DQCReprocessCount", typeof(int));
    
            // The procedure runs during this call and returns nullable decimals, which the caller
            // reads by enumerating the result once.
            return this.ExecuteFunction<Nullable<decimal>>("import_spOutgateStageInsert", casperSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, vinTokenParameter, possessorParameter, carrierIDParameter, commentsParameter, eventTypeIDParameter, eventSourceIDParameter, dQCReprocessCountParameter);
        }
    
        /// <summary>
        /// Runs import_spOutgateStageSelectUnprocessedRecords and yields
        /// import_spOutgateStageSelectUnprocessedRecords_Result rows. A null maxRetryCount is sent
        /// as an Int32 database null, and the procedure decides which rows to return.
        /// </summary>
        public ObjectResult<import_spOutgateStageSelectUnprocessedRecords_Result> import_spOutgateStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            var maxRetryCountParameter = maxRetryCount.HasValue ?
                new ObjectParameter("MaxRetryCount", maxRetryCount) :
                new ObjectParameter("MaxRetryCount", typeof(int));
    
            // The returned ObjectResult can be enumerated only once. Callers needing several
            // passes should copy the rows into a list first.
            return this.ExecuteFunction<import_spOutgateStageSelectUnprocessedRecords_Result>("import_spOutgateStageSelectUnprocessedRecords", maxRetryCountParameter);
        }
    }
}

/*
 * Wraps a set of database stored procedures as typed methods on the entity context, for staged
 * import rows. Each method turns its arguments into ObjectParameter objects and hands them to
 * ObjectContext.ExecuteFunction under the procedure's name. The methods fall into three groups.
 * One pair takes a schema, table, ID column and row ID, so it can act on a row in any stage table.
 * The SelectUnprocessedRecords methods read rows from one stage each, capped by a retry limit. The
 * StageInsert methods write one row per call and return one nullable decimal. No state is kept
 * between calls, and nothing in this class enforces a call order.
 */
using System;
using Melsabex.RALDERIA.EltaVik.EDI.Entity;

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    public partial class EDIFVSCMS_Import_Entities : BaseContext
    {
        /// <summary>
        /// Runs import_spStageRowBeginProcessing for one staged row. The row is named by schema,
        /// table, ID column name and ID value, so the same method serves every stage table. The
        /// procedure returns nullable ints, and the caller reads them by enumerating the result.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> import_spStageRowBeginProcessing(string schemaName, string tableName, string stageRowIDFieldName, Nullable<int> stageRowIDValue, Nullable<int> retryCount)
        {
            // Every argument is converted with the same pattern. A non-null value is passed as the
            // parameter value. A null argument becomes a parameter built only from its type, whose
            // value stays null, so the procedure still receives a typed parameter rather than
            // having it left out. The name string must match the procedure parameter's name
            // exactly.
            var schemaNameParameter = schemaName != null ?
                new System.Data.Objects.ObjectParameter("SchemaName", schemaName) :
                new System.Data.Objects.ObjectParameter("SchemaName", typeof(string));
    
            var tableNameParameter = tableName != null ?
                new System.Data.Objects.ObjectParameter("TableName", tableName) :
                new System.Data.Objects.ObjectParameter("TableName", typeof(string));
    
            var stageRowIDFieldNameParameter = stageRowIDFieldName != null ?
                new System.Data.Objects.ObjectParameter("StageRowIDFieldName", stageRowIDFieldName) :
                new System.Data.Objects.ObjectParameter("StageRowIDFieldName", typeof(string));
    
            // A nullable int that has a value boxes to a plain int, so both branches give the
            // parameter type int. For example, stageRowIDValue = 42 yields ("StageRowIDValue", 42)
            // of type int. A null yields ("StageRowIDValue", typeof(int)) with no value.
            var stageRowIDValueParameter = stageRowIDValue.HasValue ?
                new System.Data.Objects.ObjectParameter("StageRowIDValue", stageRowIDValue) :
                new System.Data.Objects.ObjectParameter("StageRowIDValue", typeof(int));
    
            // retryCount is forwarded unchanged. No range is checked here, so zero or negative
            // counts reach the procedure as given.
            var retryCountParameter = retryCount.HasValue ?
                new System.Data.Objects.ObjectParameter("RetryCount", retryCount) :
                new System.Data.Objects.ObjectParameter("RetryCount", typeof(int));
    
            // The cast binds the call to ObjectContext.ExecuteFunction, so a same-named method
            // declared on BaseContext or this class is not picked. ObjectResult can be enumerated
            // only once, so callers that need the values more than once must copy them, for
            // example with ToList.
            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Nullable<int>>("import_spStageRowBeginProcessing", schemaNameParameter, tableNameParameter, stageRowIDFieldNameParameter, stageRowIDValueParameter, retryCountParameter);
        }
    
        /// <summary>
        /// Runs import_spStageRowEndProcessing for the row identified in the same way as in the
        /// begin call, and also sends an error message. Callers that pair the two calls must pass
        /// matching schema, table, column and ID values, because this class does not link them.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> import_spStageRowEndProcessing(string schemaName, string tableName, string stageRowIDFieldName, Nullable<int> stageRowIDValue, Nullable<int> retryCount, string errorMessage)
        {
            var schemaNameParameter = schemaName != null ?
                new System.Data.Objects.ObjectParameter("SchemaName", schemaName) :
                new System.Data.Objects.ObjectParameter("SchemaName", typeof(string));
    
            var tableNameParameter = tableName != null ?
                new System.Data.Objects.ObjectParameter("TableName", tableName) :
                new System.Data.Objects.ObjectParameter("TableName", typeof(string));
    
            var stageRowIDFieldNameParameter = stageRowIDFieldName != null ?
                new System.Data.Objects.ObjectParameter("StageRowIDFieldName", stageRowIDFieldName) :
                new System.Data.Objects.ObjectParameter("StageRowIDFieldName", typeof(string));
    
            var stageRowIDValueParameter = stageRowIDValue.HasValue ?
                new System.Data.Objects.ObjectParameter("StageRowIDValue", stageRowIDValue) :
                new System.Data.Objects.ObjectParameter("StageRowIDValue", typeof(int));
    
            var retryCountParameter = retryCount.HasValue ?
                new System.Data.Objects.ObjectParameter("RetryCount", retryCount) :
                new System.Data.Objects.ObjectParameter("RetryCount", typeof(int));
    
            // A null errorMessage is sent as a typed null string. A non-null message, including
            // one that is only whitespace, is sent as written.
            var errorMessageParameter = errorMessage != null ?
                new System.Data.Objects.ObjectParameter("ErrorMessage", errorMessage) :
                new System.Data.Objects.ObjectParameter("ErrorMessage", typeof(string));
    
            // The six parameters are passed in the order the method declares them. The result is
            // the procedure's nullable int rows, returned without being read.
            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Nullable<int>>("import_spStageRowEndProcessing", schemaNameParameter, tableNameParameter, stageRowIDFieldNameParameter, stageRowIDValueParameter, retryCountParameter, errorMessageParameter);
        }
    
        /// <summary>
        /// Inserts one row through import_spPaperedStageInsert and returns its nullable decimal
        /// result. Fourteen arguments map one to one onto procedure parameters. Any of them may be
        /// null and is then sent as a typed null, so required fields are enforced only by the
        /// database.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<decimal>> import_spPaperedStageInsert(Nullable<int> casperSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, string vINToken, Nullable<int> parkZoneID, string bayLocation, Nullable<int> eventTypeID, Nullable<int> eventSourceID, Nullable<int> dQCReprocessCount, string token)
        {
            // casperSourceID is used as it stands. With a value, for example 7, it goes as
            // ("CasperSourceID", 7). With null, it goes as a typed int null.
            var casperSourceIDParameter = casperSourceID.HasValue ?
                new System.Data.Objects.ObjectParameter("CasperSourceID", casperSourceID) :
                new System.Data.Objects.ObjectParameter("CasperSourceID", typeof(int));
    
            var locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
    
            // Work date and event date box to DateTime when set, so their parameter type matches
            // the typed-null branch either way. No time zone conversion happens here, and tZOffset
            // is sent beside them unchanged.
            var workDateParameter = workDate.HasValue ?
                new System.Data.Objects.ObjectParameter("WorkDate", workDate) :
                new System.Data.Objects.ObjectParameter("WorkDate", typeof(System.DateTime));
    
            var shiftParameter = shift.HasValue ?
                new System.Data.Objects.ObjectParameter("Shift", shift) :
                new System.Data.Objects.ObjectParameter("Shift", typeof(int));
    
            // The @ prefix lets the C# keyword serve as an argument name. The procedure parameter
            // is still named "Operator".
            var operatorParameter = @operator != null ?
                new System.Data.Objects.ObjectParameter("Operator", @operator) :
                new System.Data.Objects.ObjectParameter("Operator", typeof(string));
    
            var eventDateParameter = eventDate.HasValue ?
                new System.Data.Objects.ObjectParameter("EventDate", eventDate) :
                new System.Data.Objects.ObjectParameter("EventDate", typeof(System.DateTime));
    
            // The offset keeps its decimal type. For example, -5.5m is sent as -5.5 without
            // rounding, and null becomes a typed decimal null.
            var tZOffsetParameter = tZOffset.HasValue ?
                new System.Data.Objects.ObjectParameter("TZOffset", tZOffset) :
                new System.Data.Objects.ObjectParameter("TZOffset", typeof(decimal));
    
            // This procedure's parameter is spelled "VINToken". The yard and correction inserts
            // use "VinToken", so each name string must stay as written for its own procedure.
            var vINTokenParameter = vINToken != null ?
                new System.Data.Objects.ObjectParameter("VINToken", vINToken) :
                new System.Data.Objects.ObjectParameter("VINToken", typeof(string));
    
            var parkZoneIDParameter = parkZoneID.HasValue ?
                new System.Data.Objects.ObjectParameter("ParkZoneID", parkZoneID) :
                new System.Data.Objects.ObjectParameter("ParkZoneID", typeof(int));
    
            var bayLocationParameter = bayLocation != null ?
                new System.Data.Objects.ObjectParameter("BayLocation", bayLocation) :
                new System.Data.Objects.ObjectParameter("BayLocation", typeof(string));
    
            var eventTypeIDParameter = eventTypeID.HasValue ?
                new System.Data.Objects.ObjectParameter("EventTypeID", eventTypeID) :
                new System.Data.Objects.ObjectParameter("EventTypeID", typeof(int));
    
            var eventSourceIDParameter = eventSourceID.HasValue ?
                new System.Data.Objects.ObjectParameter("EventSourceID", eventSourceID) :
                new System.Data.Objects.ObjectParameter("EventSourceID", typeof(int));
    
            var dQCReprocessCountParameter = dQCReprocessCount.HasValue ?
                new System.Data.Objects.ObjectParameter("DQCReprocessCount", dQCReprocessCount) :
                new System.Data.Objects.ObjectParameter("DQCReprocessCount", typeof(int));
    
            // Token is the last parameter of this procedure and is passed in last position to
            // match.
            var tokenParameter = token != null ?
                new System.Data.Objects.ObjectParameter("Token", token) :
                new System.Data.Objects.ObjectParameter("Token", typeof(string));
    
            // The result is a lazily read ObjectResult of nullable decimals. The insert is sent
            // when ExecuteFunction is called, but the returned value is only available after the
            // caller enumerates the result.
            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Nullable<decimal>>("import_spPaperedStageInsert", casperSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, vINTokenParameter, parkZoneIDParameter, bayLocationParameter, eventTypeIDParameter, eventSourceIDParameter, dQCReprocessCountParameter, tokenParameter);
        }
    
        /// <summary>
        /// Reads the arrival inspection stage rows that the procedure treats as unprocessed,
        /// materialized as import_spArrivalInspectionStageSelectUnprocessedRecords_Result1 objects.
        /// maxRetryCount is handed to the procedure, which alone decides how it limits the rows.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spArrivalInspectionStageSelectUnprocessedRecords_Result1> import_spArrivalInspectionStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            // A null limit is sent as a typed int null rather than a default number. What the
            // procedure does with a null limit is decided in the database.
            var maxRetryCountParameter = maxRetryCount.HasValue ?
                new System.Data.Objects.ObjectParameter("MaxRetryCount", maxRetryCount) :
                new System.Data.Objects.ObjectParameter("MaxRetryCount", typeof(int));
    
            // The result type must match the columns the procedure returns. The rows stream from
            // the open result, so it can be enumerated only once.
            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<import_spArrivalInspectionStageSelectUnprocessedRecords_Result1>("import_spArrivalInspectionStageSelectUnprocessedRecords", maxRetryCountParameter);
        }
    
        /// <summary>
        /// Same shape as the arrival read, but for the token assignment stage. It returns
        /// import_spTokenAssignStageSelectUnprocessedRecords_Result rows, filtered by maxRetryCount
        /// inside the procedure.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spTokenAssignStageSelectUnprocessedRecords_Result> import_spTokenAssignStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            var maxRetryCountParameter = maxRetryCount.HasValue ?
                new System.Data.Objects.ObjectParameter("MaxRetryCount", maxRetryCount) :
                new System.Data.Objects.ObjectParameter("MaxRetryCount", typeof(int));
    
            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<import_spTokenAssignStageSelectUnprocessedRecords_Result>("import_spTokenAssignStageSelectUnprocessedRecords", maxRetryCountParameter);
        }
    
        /// <summary>
        /// Same shape again for the yard inspection stage. maxRetryCount is forwarded unchanged,
        /// and the rows come back as import_spYardInspectionStageSelectUnprocessedRecords_Result.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spYardInspectionStageSelectUnprocessedRecords_Result> import_spYardInspectionStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            var maxRetryCountParameter = maxRetryCount.HasValue ?
                new System.Data.Objects.ObjectParameter("MaxRetryCount", maxRetryCount) :
                new System.Data.Objects.ObjectParameter("MaxRetryCount", typeof(int));
    
            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<import_spYardInspectionStageSelectUnprocessedRecords_Result>("import_spYardInspectionStageSelectUnprocessedRecords", maxRetryCountParameter);
        }
    
        /// <summary>
        /// Inserts one yard inspection row through import_spYardInspectionStageInsert using
        /// twenty-three arguments. Its parameter order differs from the papered insert: parkZoneID
        /// comes before the VIN token, and there is no bay location or token. The nullable decimal
        /// result is returned unread.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<decimal>> import_spYardInspectionStageInsert(Nullable<int> casperSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> parkZoneID, string vinToken, Nullable<int> areaID, Nullable<int> areaSubID, Nullable<int> typeID, Nullable<int> typeSubID, Nullable<int> severityID, Nullable<int> severitySubID, Nullable<int> claimID, Nullable<int> causeID, Nullable<int> eventTypeID, Nullable<int> statusID, string comments, Nullable<int> carrierID, Nullable<int> eventSourceID, Nullable<int> dQCReprocessCount)
        {
            var casperSourceIDParameter = casperSourceID.HasValue ?
                new System.Data.Objects.ObjectParameter("CasperSourceID", casperSourceID) :
                new System.Data.Objects.ObjectParameter("CasperSourceID", typeof(int));
    
            var locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
    
            var workDateParameter = workDate.HasValue ?
                new System.Data.Objects.ObjectParameter("WorkDate", workDate) :
                new System.Data.Objects.ObjectParameter("WorkDate", typeof(System.DateTime));
    
            var shiftParameter = shift.HasValue ?
                new System.Data.Objects.ObjectParameter("Shift", shift) :
                new System.Data.Objects.ObjectParameter("Shift", typeof(int));
    
            var operatorParameter = @operator != null ?
                new System.Data.Objects.ObjectParameter("Operator", @operator) :
                new System.Data.Objects.ObjectParameter("Operator", typeof(string));
    
            var eventDateParameter = eventDate.HasValue ?
                new System.Data.Objects.ObjectParameter("EventDate", eventDate) :
                new System.Data.Objects.ObjectParameter("EventDate", typeof(System.DateTime));
    
            var tZOffsetParameter = tZOffset.HasValue ?
                new System.Data.Objects.ObjectParameter("TZOffset", tZOffset) :
                new System.Data.Objects.ObjectParameter("TZOffset", typeof(decimal));
    
            var parkZoneIDParameter = parkZoneID.HasValue ?
                new System.Data.Objects.ObjectParameter("ParkZoneID", parkZoneID) :
                new System.Data.Objects.ObjectParameter("ParkZoneID", typeof(int));
    
            // Here the name string is "VinToken", unlike "VINToken" in the papered insert. It has
            // to match this procedure's own parameter.
            var vinTokenParameter = vinToken != null ?
                new System.Data.Objects.ObjectParameter("VinToken", vinToken) :
                new System.Data.Objects.ObjectParameter("VinToken", typeof(string));
    
            // The area, type and severity values each come as an ID and a sub-ID pair. Every value
            // is converted on its own, so one half of a pair can be null while the other is set.
            var areaIDParameter = areaID.HasValue ?
                new System.Data.Objects.ObjectParameter("AreaID", areaID) :
                new System.Data.Objects.ObjectParameter("AreaID", typeof(int));
    
            var areaSubIDParameter = areaSubID.HasValue ?
                new System.Data.Objects.ObjectParameter("AreaSubID", areaSubID) :
                new System.Data.Objects.ObjectParameter("AreaSubID", typeof(int));
    
            var typeIDParameter = typeID.HasValue ?
                new System.Data.Objects.ObjectParameter("TypeID", typeID) :
                new System.Data.Objects.ObjectParameter("TypeID", typeof(int));
    
            var typeSubIDParameter = typeSubID.HasValue ?
                new System.Data.Objects.ObjectParameter("TypeSubID", typeSubID) :
                new System.Data.Objects.ObjectParameter("TypeSubID", typeof(int));
    
            var severityIDParameter = severityID.HasValue ?
                new System.Data.Objects.ObjectParameter("SeverityID", severityID) :
                new System.Data.Objects.ObjectParameter("SeverityID", typeof(int));
    
            var severitySubIDParameter = severitySubID.HasValue ?
                new System.Data.Objects.ObjectParameter("SeveritySubID", severitySubID) :
                new System.Data.Objects.ObjectParameter("SeveritySubID", typeof(int));
    
            var claimIDParameter = claimID.HasValue ?
                new System.Data.Objects.ObjectParameter("ClaimID", claimID) :
                new System.Data.Objects.ObjectParameter("ClaimID", typeof(int));
    
            var causeIDParameter = causeID.HasValue ?
                new System.Data.Objects.ObjectParameter("CauseID", causeID) :
                new System.Data.Objects.ObjectParameter("CauseID", typeof(int));
    
            var eventTypeIDParameter = eventTypeID.HasValue ?
                new System.Data.Objects.ObjectParameter("EventTypeID", eventTypeID) :
                new System.Data.Objects.ObjectParameter("EventTypeID", typeof(int));
    
            var statusIDParameter = statusID.HasValue ?
                new System.Data.Objects.ObjectParameter("StatusID", statusID) :
                new System.Data.Objects.ObjectParameter("StatusID", typeof(int));
    
            // Comments is a free-text string. Null is sent as a typed null, and any other text,
            // however long, is sent without trimming or length checks.
            var commentsParameter = comments != null ?
                new System.Data.Objects.ObjectParameter("Comments", comments) :
                new System.Data.Objects.ObjectParameter("Comments", typeof(string));
    
            var carrierIDParameter = carrierID.HasValue ?
                new System.Data.Objects.ObjectParameter("CarrierID", carrierID) :
                new System.Data.Objects.ObjectParameter("CarrierID", typeof(int));
    
            var eventSourceIDParameter = eventSourceID.HasValue ?
                new System.Data.Objects.ObjectParameter("EventSourceID", eventSourceID) :
                new System.Data.Objects.ObjectParameter("EventSourceID", typeof(int));
    
            var dQCReprocessCountParameter = dQCReprocessCount.HasValue ?
                new System.Data.Objects.ObjectParameter("DQCReprocessCount", dQCReprocessCount) :
                new System.Data.Objects.ObjectParameter("DQCReprocessCount", typeof(int));
    
            // All twenty-three parameters are passed in declaration order. Adding or removing a
            // procedure parameter needs a matching change both here and in the method signature.
            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Nullable<decimal>>("import_spYardInspectionStageInsert", casperSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, parkZoneIDParameter, vinTokenParameter, areaIDParameter, areaSubIDParameter, typeIDParameter, typeSubIDParameter, severityIDParameter, severitySubIDParameter, claimIDParameter, causeIDParameter, eventTypeIDParameter, statusIDParameter, commentsParameter, carrierIDParameter, eventSourceIDParameter, dQCReprocessCountParameter);
        }
    
        /// <summary>
        /// Inserts one token assignment row through import_spTokenAssignStageInsert. It shares the
        /// first seven common arguments with the other inserts, then takes an event type, a raw
        /// VIN, a token, an event source and a reprocess count.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<decimal>> import_spTokenAssignStageInsert(Nullable<int> casperSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, string vIN, string token, Nullable<int> eventSourceID, Nullable<int> dQCReprocessCount)
        {
            var casperSourceIDParameter = casperSourceID.HasValue ?
                new System.Data.Objects.ObjectParameter("CasperSourceID", casperSourceID) :
                new System.Data.Objects.ObjectParameter("CasperSourceID", typeof(int));
    
            var locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
    
            var workDateParameter = workDate.HasValue ?
                new System.Data.Objects.ObjectParameter("WorkDate", workDate) :
                new System.Data.Objects.ObjectParameter("WorkDate", typeof(System.DateTime));
    
            var shiftParameter = shift.HasValue ?
                new System.Data.Objects.ObjectParameter("Shift", shift) :
                new System.Data.Objects.ObjectParameter("Shift", typeof(int));
    
            var operatorParameter = @operator != null ?
                new System.Data.Objects.ObjectParameter("Operator", @operator) :
                new System.Data.Objects.ObjectParameter("Operator", typeof(string));
    
            var eventDateParameter = eventDate.HasValue ?
                new System.Data.Objects.ObjectParameter("EventDate", eventDate) :
                new System.Data.Objects.ObjectParameter("EventDate", typeof(System.DateTime));
    
            var tZOffsetParameter = tZOffset.HasValue ?
                new System.Data.Objects.ObjectParameter("TZOffset", tZOffset) :
                new System.Data.Objects.ObjectParameter("TZOffset", typeof(decimal));
    
            var eventTypeIDParameter = eventTypeID.HasValue ?
                new System.Data.Objects.ObjectParameter("EventTypeID", eventTypeID) :
                new System.Data.Objects.ObjectParameter("EventTypeID", typeof(int));
    
            // This insert takes the plain VIN under the parameter name "VIN", and a separate
            // "Token". Elsewhere the inserts take only a VIN token.
            var vINParameter = vIN != null ?
                new System.Data.Objects.ObjectParameter("VIN", vIN) :
                new System.Data.Objects.ObjectParameter("VIN", typeof(string));
    
            var tokenParameter = token != null ?
                new System.Data.Objects.ObjectParameter("Token", token) :
                new System.Data.Objects.ObjectParameter("Token", typeof(string));
    
            var eventSourceIDParameter = eventSourceID.HasValue ?
                new System.Data.Objects.ObjectParameter("EventSourceID", eventSourceID) :
                new System.Data.Objects.ObjectParameter("EventSourceID", typeof(int));
    
            var dQCReprocessCountParameter = dQCReprocessCount.HasValue ?
                new System.Data.Objects.ObjectParameter("DQCReprocessCount", dQCReprocessCount) :
                new System.Data.Objects.ObjectParameter("DQCReprocessCount", typeof(int));
    
            // Twelve parameters, sent in declaration order. The nullable decimal result is left
            // for the caller to enumerate.
            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Nullable<decimal>>("import_spTokenAssignStageInsert", casperSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, vINParameter, tokenParameter, eventSourceIDParameter, dQCReprocessCountParameter);
        }
    
        /// <summary>
        /// Reads unprocessed correction stage rows as
        /// import_spCorrectionStageSelectUnprocessedRecords_Result, using the same retry-limit
        /// pattern as the other stage reads.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spCorrectionStageSelectUnprocessedRecords_Result> import_spCorrectionStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            var maxRetryCountParameter = maxRetryCount.HasValue ?
                new System.Data.Objects.ObjectParameter("MaxRetryCount", maxRetryCount) :
                new System.Data.Objects.ObjectParameter("MaxRetryCount", typeof(int));
    
            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<import_spCorrectionStageSelectUnprocessedRecords_Result>("import_spCorrectionStageSelectUnprocessedRecords", maxRetryCountParameter);
        }
    
        /// <summary>
        /// Inserts one correction row through import_spCorrectionStageInsert using sixteen
        /// arguments. Unlike the papered insert, it adds a status, comments and a driver, and it
        /// uses ZoneID where the papered insert uses ParkZoneID.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<decimal>> import_spCorrectionStageInsert(Nullable<int> casperSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, string vinToken, Nullable<int> zoneID, string bayLocation, Nullable<int> statusID, Nullable<int> eventTypeID, Nullable<int> eventSourceID, string comments, Nullable<int> dQCReprocessCount, string driver)
        {
            var casperSourceIDParameter = casperSourceID.HasValue ?
                new System.Data.Objects.ObjectParameter("CasperSourceID", casperSourceID) :
                new System.Data.Objects.ObjectParameter("CasperSourceID", typeof(int));
    
            var locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
    
            var workDateParameter = workDate.HasValue ?
                new System.Data.Objects.ObjectParameter("WorkDate", workDate) :
                new System.Data.Objects.ObjectParameter("WorkDate", typeof(System.DateTime));
    
            var shiftParameter = shift.HasValue ?
                new System.Data.Objects.ObjectParameter("Shift", shift) :
                new System.Data.Objects.ObjectParameter("Shift", typeof(int));
    
            var operatorParameter = @operator != null ?
                new System.Data.Objects.ObjectParameter("Operator", @operator) :
                new System.Data.Objects.ObjectParameter("Operator", typeof(string));
    
            var eventDateParameter = eventDate.HasValue ?
                new System.Data.Objects.ObjectParameter("EventDate", eventDate) :
                new System.Data.Objects.ObjectParameter("EventDate", typeof(System.DateTime));
    
            var tZOffsetParameter = tZOffset.HasValue ?
                new System.Data.Objects.ObjectParameter("TZOffset", tZOffset) :
                new System.Data.Objects.ObjectParameter("TZOffset", typeof(decimal));
    
            var vinTokenParameter = vinToken != null ?
                new System.Data.Objects.ObjectParameter("VinToken", vinToken) :
                new System.Data.Objects.ObjectParameter("VinToken", typeof(string));
    
            // The procedure parameter is named "ZoneID", not "ParkZoneID". Callers that map fields
            // from other stages must use this name here.
            var zoneIDParameter = zoneID.HasValue ?
                new System.Data.Objects.ObjectParameter("ZoneID", zoneID) :
                new System.Data.Objects.ObjectParameter("ZoneID", typeof(int));
    
            var bayLocationParameter = bayLocation != null ?
                new System.Data.Objects.ObjectParameter("BayLocation", bayLocation) :
                new System.Data.Objects.ObjectParameter("BayLocation", typeof(string));
    
            var statusIDParameter = statusID.HasValue ?
                new System.Data.Objects.ObjectParameter("StatusID", statusID) :
                new System.Data.Objects.ObjectParameter("StatusID", typeof(int));
    
            var eventTypeIDParameter = eventTypeID.HasValue ?
                new System.Data.Objects.ObjectParameter("EventTypeID", eventTypeID) :
                new System.Data.Objects.ObjectParameter("EventTypeID", typeof(int));
    
            var eventSourceIDParameter = eventSourceID.HasValue ?
                new System.Data.Objects.ObjectParameter("EventSourceID", eventSourceID) :
                new System.Data.Objects.ObjectParameter("EventSourceID", typeof(int));
    
            var commentsParameter = comments != null ?
                new System.Data.Objects.ObjectParameter("Comments", comments) :
                new System.Data.Objects.ObjectParameter("Comments", typeof(string));
    
            var dQCReprocessCountParameter = dQCReprocessCount.HasValue ?
                new System.Data.Objects.ObjectParameter("DQCReprocessCount", dQCReprocessCount) :
                new System.Data.Objects.ObjectParameter("DQCReprocessCount", typeof(int));
    
            // Driver is the last argument. A null driver is sent as a typed string null.
            var driverParameter = driver != null ?
                new System.Data.Objects.ObjectParameter("Driver", driver) :
                new System.Data.Objects.ObjectParameter("Driver", typeof(string));
    
            // Sixteen parameters in declaration order. As with the other inserts, the returned
            // ObjectResult must be enumerated to read its single nullable decimal value.
            return ((System.Data.Objects.ObjectContext)this).ExecuteFunction<Nullable<decimal>>("import_spCorrectionStageInsert", casperSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, vinTokenParameter, zoneIDParameter, bayLocationParameter, statusIDParameter, eventTypeIDParameter, eventSourceIDParameter, commentsParameter, dQCReprocessCountParameter, driverParameter);
        }
    }
}

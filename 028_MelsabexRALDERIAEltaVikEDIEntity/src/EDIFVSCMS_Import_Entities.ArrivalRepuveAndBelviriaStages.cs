/*
 * Wraps stored procedures that stage imported EDI records, and ones that read back unprocessed
 * staged rows, as typed methods on the EDIFVSCMS_Import_Entities context. Each method turns its
 * arguments into named ObjectParameter instances and hands the procedure name and those parameters
 * to the inherited ExecuteFunction. A nullable argument with no value, or a null string, becomes a
 * parameter built from its CLR type alone, which the provider sends as a typed NULL. Six methods
 * insert one staged record and return an ObjectResult of nullable decimals. Ten methods select
 * unprocessed rows for a stage; each takes a retry limit and yields rows of a result type specific
 * to its procedure. The methods keep no fields of their own and build only local parameters, so
 * they can be called in any order.
 */
using System;
using System.Data.Objects;
using System.Data.Objects.DataClasses;
using System.Data.Objects.SqlClient;
using Melsabex.RALDERIA.EltaVik.EDI.Entity;

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    public partial class EDIFVSCMS_Import_Entities : BaseContext
    {
        /// <summary>
        /// Stages one arrival event through import_spArrivalStageInsert, building seventeen
        /// parameters in the order the arguments are declared. No argument is rejected at this
        /// layer; every null is passed on as a typed NULL. The result holds whatever nullable
        /// decimal values the procedure returns, and this method does not read or interpret them.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spArrivalStageInsert(Nullable<int> casperSourceID, string vIN, string token, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<int> carrierID, Nullable<int> zoneID, string bayLocation, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> eventSourceID, string eDIComments, Nullable<int> dQCReprocessCount, Nullable<int> fleetID)
        {
            // Each parameter is declared unassigned and then set on exactly one branch, so the
            // compiler's definite-assignment check guarantees it is initialised before the final
            // call.
            ObjectParameter casperSourceIDParam;
            if (casperSourceID.HasValue)
            {
                casperSourceIDParam = new ObjectParameter("CasperSourceID", casperSourceID);
            }
            else
            {
                // Without a value, the parameter is created from its type only, which still tells
                // the provider that CasperSourceID is an int and makes it send a database NULL.
                // For example, casperSourceID = 42 sends 42, while null sends NULL typed as int.
                casperSourceIDParam = new ObjectParameter("CasperSourceID", typeof(int));
            }
    
            ObjectParameter vINParam;
            // Strings are tested against null, not emptiness, so an empty VIN is passed through as
            // an empty string; only a null reference takes the typed-string branch.
            if (vIN != null)
            {
                vINParam = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParam = new ObjectParameter("VIN", typeof(string));
            }
    
            ObjectParameter tokenParam;
            if (token != null)
            {
                tokenParam = new ObjectParameter("Token", token);
            }
            else
            {
                // Token gets the same reference check as VIN, so an empty or whitespace token is
                // forwarded untouched rather than turned into NULL.
                tokenParam = new ObjectParameter("Token", typeof(string));
            }
    
            ObjectParameter locationIDParam;
            if (locationID.HasValue)
            {
                locationIDParam = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParam = new ObjectParameter("LocationID", typeof(int));
            }
    
            ObjectParameter workDateParam;
            if (workDate.HasValue)
            {
                workDateParam = new ObjectParameter("WorkDate", workDate);
            }
            else
            {
                // WorkDate and EventDate are separate DateTime arguments; neither is derived from
                // the other here, and the DateTime value is sent without any adjustment to its
                // Kind.
                workDateParam = new ObjectParameter("WorkDate", typeof(System.DateTime));
            }
    
            ObjectParameter shiftParam;
            if (shift.HasValue)
            {
                shiftParam = new ObjectParameter("Shift", shift);
            }
            else
            {
                shiftParam = new ObjectParameter("Shift", typeof(int));
            }
    
            ObjectParameter operatorParam;
            // The argument is written @operator because operator is a C# keyword; the prefix is
            // not part of the name, and the procedure sees the parameter as Operator.
            if (@operator != null)
            {
                operatorParam = new ObjectParameter("Operator", @operator);
            }
            else
            {
                operatorParam = new ObjectParameter("Operator", typeof(string));
            }
    
            ObjectParameter carrierIDParam;
            if (carrierID.HasValue)
            {
                carrierIDParam = new ObjectParameter("CarrierID", carrierID);
            }
            else
            {
                carrierIDParam = new ObjectParameter("CarrierID", typeof(int));
            }
    
            ObjectParameter zoneIDParam;
            if (zoneID.HasValue)
            {
                zoneIDParam = new ObjectParameter("ZoneID", zoneID);
            }
            else
            {
                // CarrierID and ZoneID are independent ints; this method does not check that they
                // are consistent with each other or with LocationID.
                zoneIDParam = new ObjectParameter("ZoneID", typeof(int));
            }
    
            ObjectParameter bayLocationParam;
            if (bayLocation != null)
            {
                bayLocationParam = new ObjectParameter("BayLocation", bayLocation);
            }
            else
            {
                // BayLocation is free text sent alongside the int ZoneID; either one may be NULL
                // independently of the other.
                bayLocationParam = new ObjectParameter("BayLocation", typeof(string));
            }
    
            ObjectParameter eventDateParam;
            if (eventDate.HasValue)
            {
                eventDateParam = new ObjectParameter("EventDate", eventDate);
            }
            else
            {
                eventDateParam = new ObjectParameter("EventDate", typeof(System.DateTime));
            }
    
            // TZOffset is passed as a decimal exactly as given, with no rounding or range check,
            // and EventDate is not shifted by it in C#. For example, -5.5 arrives unchanged, and
            // null arrives as a decimal-typed NULL.
            ObjectParameter tZOffsetParam;
            if (tZOffset.HasValue)
            {
                tZOffsetParam = new ObjectParameter("TZOffset", tZOffset);
            }
            else
            {
                tZOffsetParam = new ObjectParameter("TZOffset", typeof(decimal));
            }
    
            ObjectParameter eventTypeIDParam;
            if (eventTypeID.HasValue)
            {
                eventTypeIDParam = new ObjectParameter("EventTypeID", eventTypeID);
            }
            else
            {
                eventTypeIDParam = new ObjectParameter("EventTypeID", typeof(int));
            }
    
            ObjectParameter eventSourceIDParam;
            if (eventSourceID.HasValue)
            {
                eventSourceIDParam = new ObjectParameter("EventSourceID", eventSourceID);
            }
            else
            {
                eventSourceIDParam = new ObjectParameter("EventSourceID", typeof(int));
            }
    
            // EDIComments is the only free-form comment argument among the inserts, and it is sent
            // without trimming or length checks at this layer.
            ObjectParameter eDICommentsParam;
            if (eDIComments != null)
            {
                eDICommentsParam = new ObjectParameter("EDIComments", eDIComments);
            }
            else
            {
                eDICommentsParam = new ObjectParameter("EDIComments", typeof(string));
            }
    
            // DQCReprocessCount is forwarded as supplied; this wrapper neither increments it nor
            // compares it with anything.
            ObjectParameter dQCReprocessCountParam;
            if (dQCReprocessCount.HasValue)
            {
                dQCReprocessCountParam = new ObjectParameter("DQCReprocessCount", dQCReprocessCount);
            }
            else
            {
                dQCReprocessCountParam = new ObjectParameter("DQCReprocessCount", typeof(int));
            }
    
            ObjectParameter fleetIDParam;
            if (fleetID.HasValue)
            {
                fleetIDParam = new ObjectParameter("FleetID", fleetID);
            }
            else
            {
                // FleetID is the last parameter, and it appears only in the arrival insert.
                fleetIDParam = new ObjectParameter("FleetID", typeof(int));
            }
    
            // The first string names the function import, and each ObjectParameter name must match
            // that import's parameter names in the model, since nothing checks them at compile
            // time. The returned ObjectResult can be enumerated only once, so a caller that needs
            // the value more than once should copy it out first.
            return ExecuteFunction<Nullable<decimal>>("import_spArrivalStageInsert", casperSourceIDParam, vINParam, tokenParam, locationIDParam, workDateParam, shiftParam, operatorParam, carrierIDParam, zoneIDParam, bayLocationParam, eventDateParam, tZOffsetParam, eventTypeIDParam, eventSourceIDParam, eDICommentsParam, dQCReprocessCountParam, fleetIDParam);
        }
    
        /// <summary>
        /// Reads arrival staging rows that the procedure treats as unprocessed, passing the
        /// caller's retry limit as MaxRetryCount and returning them as
        /// import_spArrivalStageSelectUnprocessedRecords_Result objects.
        /// </summary>
        public ObjectResult<import_spArrivalStageSelectUnprocessedRecords_Result> import_spArrivalStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            ObjectParameter maxRetryCountParam;
            if (maxRetryCount.HasValue)
            {
                maxRetryCountParam = new ObjectParameter("MaxRetryCount", maxRetryCount);
            }
            else
            {
                // A null limit is sent as NULL, not as zero, so how an absent limit filters rows
                // is decided by the procedure. For example, maxRetryCount = 3 sends 3, and null
                // sends an int-typed NULL.
                maxRetryCountParam = new ObjectParameter("MaxRetryCount", typeof(int));
            }
    
            // Only MaxRetryCount is sent, and nothing in this method pages, orders or post-filters
            // the rows that come back.
            return ExecuteFunction<import_spArrivalStageSelectUnprocessedRecords_Result>("import_spArrivalStageSelectUnprocessedRecords", maxRetryCountParam);
        }
    
        /// <summary>
        /// Stages one Repuve event through import_spRepuveStageInsert with fourteen parameters. It
        /// shares the event fields of the arrival insert but adds TID, FCI and StatusID, and it has
        /// no token, carrier, zone, bay, comment or fleet parameters.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spRepuveStageInsert(Nullable<int> casperSourceID, string tID, string fCI, string vIN, Nullable<int> statusID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> eventSourceID, Nullable<int> dQCReprocessCount)
        {
            ObjectParameter casperSourceIDParam;
            if (casperSourceID.HasValue)
            {
                casperSourceIDParam = new ObjectParameter("CasperSourceID", casperSourceID);
            }
            else
            {
                casperSourceIDParam = new ObjectParameter("CasperSourceID", typeof(int));
            }
    
            ObjectParameter tIDParam;
            if (tID != null)
            {
                tIDParam = new ObjectParameter("TID", tID);
            }
            else
            {
                tIDParam = new ObjectParameter("TID", typeof(string));
            }
    
            // TID and FCI follow the same null rule as VIN: null becomes a typed NULL, while an
            // empty string is sent as it is.
            ObjectParameter fCIParam;
            if (fCI != null)
            {
                fCIParam = new ObjectParameter("FCI", fCI);
            }
            else
            {
                fCIParam = new ObjectParameter("FCI", typeof(string));
            }
    
            ObjectParameter vINParam;
            if (vIN != null)
            {
                vINParam = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParam = new ObjectParameter("VIN", typeof(string));
            }
    
            // StatusID is the only status value among the insert wrappers, and it is forwarded as
            // an int without being checked against any list.
            ObjectParameter statusIDParam;
            if (statusID.HasValue)
            {
                statusIDParam = new ObjectParameter("StatusID", statusID);
            }
            else
            {
                statusIDParam = new ObjectParameter("StatusID", typeof(int));
            }
    
            ObjectParameter locationIDParam;
            if (locationID.HasValue)
            {
                locationIDParam = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParam = new ObjectParameter("LocationID", typeof(int));
            }
    
            ObjectParameter workDateParam;
            if (workDate.HasValue)
            {
                workDateParam = new ObjectParameter("WorkDate", workDate);
            }
            else
            {
                workDateParam = new ObjectParameter("WorkDate", typeof(System.DateTime));
            }
    
            ObjectParameter shiftParam;
            if (shift.HasValue)
            {
                shiftParam = new ObjectParameter("Shift", shift);
            }
            else
            {
                shiftParam = new ObjectParameter("Shift", typeof(int));
            }
    
            ObjectParameter operatorParam;
            if (@operator != null)
            {
                operatorParam = new ObjectParameter("Operator", @operator);
            }
            else
            {
                operatorParam = new ObjectParameter("Operator", typeof(string));
            }
    
            ObjectParameter eventDateParam;
            if (eventDate.HasValue)
            {
                eventDateParam = new ObjectParameter("EventDate", eventDate);
            }
            else
            {
                eventDateParam = new ObjectParameter("EventDate", typeof(System.DateTime));
            }
    
            // The event-time arguments match those of the arrival insert in name and type, so the
            // same EventDate and TZOffset values can be passed to either method.
            ObjectParameter tZOffsetParam;
            if (tZOffset.HasValue)
            {
                tZOffsetParam = new ObjectParameter("TZOffset", tZOffset);
            }
            else
            {
                tZOffsetParam = new ObjectParameter("TZOffset", typeof(decimal));
            }
    
            ObjectParameter eventTypeIDParam;
            if (eventTypeID.HasValue)
            {
                eventTypeIDParam = new ObjectParameter("EventTypeID", eventTypeID);
            }
            else
            {
                eventTypeIDParam = new ObjectParameter("EventTypeID", typeof(int));
            }
    
            ObjectParameter eventSourceIDParam;
            if (eventSourceID.HasValue)
            {
                eventSourceIDParam = new ObjectParameter("EventSourceID", eventSourceID);
            }
            else
            {
                eventSourceIDParam = new ObjectParameter("EventSourceID", typeof(int));
            }
    
            ObjectParameter dQCReprocessCountParam;
            if (dQCReprocessCount.HasValue)
            {
                dQCReprocessCountParam = new ObjectParameter("DQCReprocessCount", dQCReprocessCount);
            }
            else
            {
                dQCReprocessCountParam = new ObjectParameter("DQCReprocessCount", typeof(int));
            }
    
            // VIN follows TID and FCI here, unlike the arrival call where it comes second; each
            // parameter carries its own name, and the list only mirrors the method signature.
            return ExecuteFunction<Nullable<decimal>>("import_spRepuveStageInsert", casperSourceIDParam, tIDParam, fCIParam, vINParam, statusIDParam, locationIDParam, workDateParam, shiftParam, operatorParam, eventDateParam, tZOffsetParam, eventTypeIDParam, eventSourceIDParam, dQCReprocessCountParam);
        }
    
        /// <summary>
        /// Uses the same unprocessed-record pattern as the arrival select but calls the Repuve
        /// procedure; its result type belongs to this procedure and cannot be used in place of the
        /// arrival one.
        /// </summary>
        public ObjectResult<import_spRepuveStageSelectUnprocessedRecords_Result> import_spRepuveStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            ObjectParameter maxRetryCountParam;
            if (maxRetryCount.HasValue)
            {
                maxRetryCountParam = new ObjectParameter("MaxRetryCount", maxRetryCount);
            }
            else
            {
                maxRetryCountParam = new ObjectParameter("MaxRetryCount", typeof(int));
            }
    
            return ExecuteFunction<import_spRepuveStageSelectUnprocessedRecords_Result>("import_spRepuveStageSelectUnprocessedRecords", maxRetryCountParam);
        }
    
        /// <summary>
        /// Selects unprocessed DriveAway rows by retry limit. This class has no DriveAway insert,
        /// so it wraps only the read for this stage.
        /// </summary>
        public ObjectResult<import_spDriveAwayStageSelectUnprocessedRecords_Result> import_spDriveAwayStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            ObjectParameter maxRetryCountParam;
            if (maxRetryCount.HasValue)
            {
                maxRetryCountParam = new ObjectParameter("MaxRetryCount", maxRetryCount);
            }
            else
            {
                maxRetryCountParam = new ObjectParameter("MaxRetryCount", typeof(int));
            }
    
            // A null maxRetryCount is sent as an int-typed NULL, as in the other selects, so
            // moving a caller between stages needs no change to how the limit is supplied.
            return ExecuteFunction<import_spDriveAwayStageSelectUnprocessedRecords_Result>("import_spDriveAwayStageSelectUnprocessedRecords", maxRetryCountParam);
        }
    
        /// <summary>
        /// Selects unprocessed Accessorization rows; like the DriveAway select, it has no matching
        /// insert in this class.
        /// </summary>
        public ObjectResult<import_spAccessorizationStageSelectUnprocessedRecords_Result> import_spAccessorizationStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            ObjectParameter maxRetryCountParam;
            if (maxRetryCount.HasValue)
            {
                maxRetryCountParam = new ObjectParameter("MaxRetryCount", maxRetryCount);
            }
            else
            {
                maxRetryCountParam = new ObjectParameter("MaxRetryCount", typeof(int));
            }
    
            // For example, maxRetryCount = 0 is a value, so it is sent as 0 rather than NULL; only
            // a missing value takes the typed-NULL branch.
            return ExecuteFunction<import_spAccessorizationStageSelectUnprocessedRecords_Result>("import_spAccessorizationStageSelectUnprocessedRecords", maxRetryCountParam);
        }
    
        /// <summary>
        /// Selects unprocessed Papered rows by retry limit; this class has no Papered insert.
        /// </summary>
        public ObjectResult<import_spPaperedStageSelectUnprocessedRecords_Result> import_spPaperedStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            ObjectParameter maxRetryCountParam;
            if (maxRetryCount.HasValue)
            {
                maxRetryCountParam = new ObjectParameter("MaxRetryCount", maxRetryCount);
            }
            else
            {
                maxRetryCountParam = new ObjectParameter("MaxRetryCount", typeof(int));
            }
    
            // The procedure name and the generic result type must refer to the same function
            // import, because the returned rows are materialised into that type.
            return ExecuteFunction<import_spPaperedStageSelectUnprocessedRecords_Result>("import_spPaperedStageSelectUnprocessedRecords", maxRetryCountParam);
        }
    
        /// <summary>
        /// Stages one LoadOutgating event through import_spLoadOutgatingStageInsert with eleven
        /// parameters. It has no VIN and takes a string LoadID instead, alongside the usual source,
        /// location, shift, operator, event and retry-count fields.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spLoadOutgatingStageInsert(Nullable<int> casperSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, string loadID, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> eventSourceID, Nullable<int> dQCReprocessCount)
        {
            ObjectParameter casperSourceIDParam;
            if (casperSourceID.HasValue)
            {
                casperSourceIDParam = new ObjectParameter("CasperSourceID", casperSourceID);
            }
            else
            {
                casperSourceIDParam = new ObjectParameter("CasperSourceID", typeof(int));
            }
    
            ObjectParameter locationIDParam;
            if (locationID.HasValue)
            {
                locationIDParam = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParam = new ObjectParameter("LocationID", typeof(int));
            }
    
            ObjectParameter workDateParam;
            if (workDate.HasValue)
            {
                workDateParam = new ObjectParameter("WorkDate", workDate);
            }
            else
            {
                workDateParam = new ObjectParameter("WorkDate", typeof(System.DateTime));
            }
    
            // LoadID is a string, unlike the int IDs around it, so it is null-checked by reference
            // and an empty LoadID is passed through rather than turned into NULL.
            ObjectParameter loadIDParam;
            if (loadID != null)
            {
                loadIDParam = new ObjectParameter("LoadID", loadID);
            }
            else
            {
                loadIDParam = new ObjectParameter("LoadID", typeof(string));
            }
    
            ObjectParameter shiftParam;
            if (shift.HasValue)
            {
                shiftParam = new ObjectParameter("Shift", shift);
            }
            else
            {
                shiftParam = new ObjectParameter("Shift", typeof(int));
            }
    
            ObjectParameter operatorParam;
            if (@operator != null)
            {
                operatorParam = new ObjectParameter("Operator", @operator);
            }
            else
            {
                operatorParam = new ObjectParameter("Operator", typeof(string));
            }
    
            ObjectParameter eventDateParam;
            if (eventDate.HasValue)
            {
                eventDateParam = new ObjectParameter("EventDate", eventDate);
            }
            else
            {
                eventDateParam = new ObjectParameter("EventDate", typeof(System.DateTime));
            }
    
            ObjectParameter tZOffsetParam;
            if (tZOffset.HasValue)
            {
                tZOffsetParam = new ObjectParameter("TZOffset", tZOffset);
            }
            else
            {
                tZOffsetParam = new ObjectParameter("TZOffset", typeof(decimal));
            }
    
            ObjectParameter eventTypeIDParam;
            if (eventTypeID.HasValue)
            {
                eventTypeIDParam = new ObjectParameter("EventTypeID", eventTypeID);
            }
            else
            {
                eventTypeIDParam = new ObjectParameter("EventTypeID", typeof(int));
            }
    
            ObjectParameter eventSourceIDParam;
            if (eventSourceID.HasValue)
            {
                eventSourceIDParam = new ObjectParameter("EventSourceID", eventSourceID);
            }
            else
            {
                eventSourceIDParam = new ObjectParameter("EventSourceID", typeof(int));
            }
    
            ObjectParameter dQCReprocessCountParam;
            if (dQCReprocessCount.HasValue)
            {
                dQCReprocessCountParam = new ObjectParameter("DQCReprocessCount", dQCReprocessCount);
            }
            else
            {
                dQCReprocessCountParam = new ObjectParameter("DQCReprocessCount", typeof(int));
            }
    
            // WorkDate and EventDate go out as DateTime values here, unlike the Belviria inserts
            // below, which take their dates as text.
            return ExecuteFunction<Nullable<decimal>>("import_spLoadOutgatingStageInsert", casperSourceIDParam, locationIDParam, workDateParam, loadIDParam, shiftParam, operatorParam, eventDateParam, tZOffsetParam, eventTypeIDParam, eventSourceIDParam, dQCReprocessCountParam);
        }
    
        /// <summary>
        /// Reads unprocessed LoadOutgating rows, limited by retry count in the same way as the
        /// other stage selects.
        /// </summary>
        public ObjectResult<import_spLoadOutgatingStageSelectUnprocessedRecords_Result> import_spLoadOutgatingStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            ObjectParameter maxRetryCountParam;
            if (maxRetryCount.HasValue)
            {
                maxRetryCountParam = new ObjectParameter("MaxRetryCount", maxRetryCount);
            }
            else
            {
                maxRetryCountParam = new ObjectParameter("MaxRetryCount", typeof(int));
            }
    
            return ExecuteFunction<import_spLoadOutgatingStageSelectUnprocessedRecords_Result>("import_spLoadOutgatingStageSelectUnprocessedRecords", maxRetryCountParam);
        }
    
        /// <summary>
        /// Fetches unprocessed Belviria R01 rows within the retry limit.
        /// </summary>
        public ObjectResult<import_spBelviriaR01SelectUnprocessedRecords_Result> import_spBelviriaR01SelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            // The retry limit is the only input, and it is wrapped exactly like every other
            // MaxRetryCount in this class.
            ObjectParameter maxRetryCountParam;
            if (maxRetryCount.HasValue)
            {
                maxRetryCountParam = new ObjectParameter("MaxRetryCount", maxRetryCount);
            }
            else
            {
                maxRetryCountParam = new ObjectParameter("MaxRetryCount", typeof(int));
            }
    
            return ExecuteFunction<import_spBelviriaR01SelectUnprocessedRecords_Result>("import_spBelviriaR01SelectUnprocessedRecords", maxRetryCountParam);
        }
    
        /// <summary>
        /// Stages one Belviria R01 record. Unlike the event inserts above, it takes raw text fields
        /// and a batch ID. It has no location, shift or time-zone parameters.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spBelviriaR01StageInsert(string vIN, string manifestNumber, string actualPortArrivalDate, string vINKeyCode, string maritimeVesselName, string locationCode, Nullable<int> eDIImportBatchID)
        {
            // Every argument except the batch ID is a string, so each uses the reference null
            // check; an empty VIN is sent as an empty string.
            ObjectParameter vINParam;
            if (vIN != null)
            {
                vINParam = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParam = new ObjectParameter("VIN", typeof(string));
            }
    
            ObjectParameter manifestNumberParam;
            if (manifestNumber != null)
            {
                manifestNumberParam = new ObjectParameter("ManifestNumber", manifestNumber);
            }
            else
            {
                manifestNumberParam = new ObjectParameter("ManifestNumber", typeof(string));
            }
    
            // ActualPortArrivalDate stays a string, with no date parsing or culture handling in
            // this wrapper, so any text, well formed or not, reaches the procedure unchanged.
            ObjectParameter actualPortArrivalDateParam;
            if (actualPortArrivalDate != null)
            {
                actualPortArrivalDateParam = new ObjectParameter("ActualPortArrivalDate", actualPortArrivalDate);
            }
            else
            {
                actualPortArrivalDateParam = new ObjectParameter("ActualPortArrivalDate", typeof(string));
            }
    
            ObjectParameter vINKeyCodeParam;
            if (vINKeyCode != null)
            {
                vINKeyCodeParam = new ObjectParameter("VINKeyCode", vINKeyCode);
            }
            else
            {
                vINKeyCodeParam = new ObjectParameter("VINKeyCode", typeof(string));
            }
    
            // LocationCode is taken here as a string code, whereas the event inserts take an int
            // LocationID; this method does not convert between the two.
            ObjectParameter maritimeVesselNameParam;
            if (maritimeVesselName != null)
            {
                maritimeVesselNameParam = new ObjectParameter("MaritimeVesselName", maritimeVesselName);
            }
            else
            {
                maritimeVesselNameParam = new ObjectParameter("MaritimeVesselName", typeof(string));
            }
    
            ObjectParameter locationCodeParam;
            if (locationCode != null)
            {
                locationCodeParam = new ObjectParameter("LocationCode", locationCode);
            }
            else
            {
                locationCodeParam = new ObjectParameter("LocationCode", typeof(string));
            }
    
            ObjectParameter eDIImportBatchIDParam;
            if (eDIImportBatchID.HasValue)
            {
                eDIImportBatchIDParam = new ObjectParameter("EDIImportBatchID", eDIImportBatchID);
            }
            else
            {
                // EDIImportBatchID is the only numeric argument of this insert, and a null batch
                // ID is still sent, as an int-typed NULL, rather than rejected here.
                eDIImportBatchIDParam = new ObjectParameter("EDIImportBatchID", typeof(int));
            }
    
            // Seven parameters are sent, listed in the order of the method signature.
            return ExecuteFunction<Nullable<decimal>>("import_spBelviriaR01StageInsert", vINParam, manifestNumberParam, actualPortArrivalDateParam, vINKeyCodeParam, maritimeVesselNameParam, locationCodeParam, eDIImportBatchIDParam);
        }
    
        /// <summary>
        /// Fetches unprocessed Belviria R02 rows. This is the only select in this class that also
        /// filters on a partner, and a null partner ID is sent as a typed NULL.
        /// </summary>
        public ObjectResult<import_spBelviriaR02SelectUnprocessedRecords_Result> import_spBelviriaR02SelectUnprocessedRecords(Nullable<int> maxRetryCount, Nullable<int> eDIPartnerID)
        {
            ObjectParameter maxRetryCountParam;
            if (maxRetryCount.HasValue)
            {
                maxRetryCountParam = new ObjectParameter("MaxRetryCount", maxRetryCount);
            }
            else
            {
                maxRetryCountParam = new ObjectParameter("MaxRetryCount", typeof(int));
            }
    
            // The partner parameter is built after the retry limit, and each is handled on its
            // own, so supplying one without the other still sends the missing one as NULL.
            ObjectParameter eDIPartnerIDParam;
            if (eDIPartnerID.HasValue)
            {
                eDIPartnerIDParam = new ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else
            {
                eDIPartnerIDParam = new ObjectParameter("EDIPartnerID", typeof(int));
            }
    
            // Both parameters go in a single call, so the procedure applies the partner filter and
            // the retry limit in the same execution.
            return ExecuteFunction<import_spBelviriaR02SelectUnprocessedRecords_Result>("import_spBelviriaR02SelectUnprocessedRecords", maxRetryCountParam, eDIPartnerIDParam);
        }
    
        /// <summary>
        /// Stages one Belviria R02 record. Dates and times are passed as raw text, and the
        /// procedure interprets them.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spBelviriaR02StageInsert(string vIN, string completionDate, string pIOCode, string completeTime, Nullable<bool> dateCorrectFlag, string oldDateToCorrect, string oldTimeToCorrect, Nullable<int> eDIImportBatchID, Nullable<int> eDIPartnerID)
        {
            // Six of the nine arguments are strings; only DateCorrectFlag and the two IDs are
            // nullable value types.
            ObjectParameter vINParam;
            if (vIN != null)
            {
                vINParam = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParam = new ObjectParameter("VIN", typeof(string));
            }
    
            ObjectParameter completionDateParam;
            if (completionDate != null)
            {
                completionDateParam = new ObjectParameter("CompletionDate", completionDate);
            }
            else
            {
                completionDateParam = new ObjectParameter("CompletionDate", typeof(string));
            }
    
            ObjectParameter pIOCodeParam;
            if (pIOCode != null)
            {
                pIOCodeParam = new ObjectParameter("PIOCode", pIOCode);
            }
            else
            {
                pIOCodeParam = new ObjectParameter("PIOCode", typeof(string));
            }
    
            ObjectParameter completeTimeParam;
            if (completeTime != null)
            {
                completeTimeParam = new ObjectParameter("CompleteTime", completeTime);
            }
            else
            {
                // CompleteTime is sent separately from CompletionDate, and this wrapper does not
                // combine the two into one value.
                completeTimeParam = new ObjectParameter("CompleteTime", typeof(string));
            }
    
            ObjectParameter dateCorrectFlagParam;
            if (dateCorrectFlag.HasValue)
            {
                dateCorrectFlagParam = new ObjectParameter("DateCorrectFlag", dateCorrectFlag);
            }
            else
            {
                // A missing flag becomes a bool-typed NULL, which differs from false. For example,
                // dateCorrectFlag = false sends false, while null sends NULL.
                dateCorrectFlagParam = new ObjectParameter("DateCorrectFlag", typeof(bool));
            }
    
            // OldDateToCorrect and OldTimeToCorrect are forwarded whether or not DateCorrectFlag
            // is set, because this wrapper does not tie them to the flag.
            ObjectParameter oldDateToCorrectParam;
            if (oldDateToCorrect != null)
            {
                oldDateToCorrectParam = new ObjectParameter("OldDateToCorrect", oldDateToCorrect);
            }
            else
            {
                oldDateToCorrectParam = new ObjectParameter("OldDateToCorrect", typeof(string));
            }
    
            ObjectParameter oldTimeToCorrectParam;
            if (oldTimeToCorrect != null)
            {
                oldTimeToCorrectParam = new ObjectParameter("OldTimeToCorrect", oldTimeToCorrect);
            }
            else
            {
                oldTimeToCorrectParam = new ObjectParameter("OldTimeToCorrect", typeof(string));
            }
    
            ObjectParameter eDIImportBatchIDParam;
            if (eDIImportBatchID.HasValue)
            {
                eDIImportBatchIDParam = new ObjectParameter("EDIImportBatchID", eDIImportBatchID);
            }
            else
            {
                eDIImportBatchIDParam = new ObjectParameter("EDIImportBatchID", typeof(int));
            }
    
            ObjectParameter eDIPartnerIDParam;
            if (eDIPartnerID.HasValue)
            {
                eDIPartnerIDParam = new ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else
            {
                eDIPartnerIDParam = new ObjectParameter("EDIPartnerID", typeof(int));
            }
    
            // EDIPartnerID is sent last, after the batch ID, which makes this the only insert in
            // the class that passes a partner.
            return ExecuteFunction<Nullable<decimal>>("import_spBelviriaR02StageInsert", vINParam, completionDateParam, pIOCodeParam, completeTimeParam, dateCorrectFlagParam, oldDateToCorrectParam, oldTimeToCorrectParam, eDIImportBatchIDParam, eDIPartnerIDParam);
        }
    
        /// <summary>
        /// Fetches unprocessed Belviria R07 rows within the retry limit.
        /// </summary>
        public ObjectResult<import_spBelviriaR07SelectUnprocessedRecords_Result> import_spBelviriaR07SelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            // Uses the same single-limit select as R01, pointed at the R07 stage procedure.
            ObjectParameter maxRetryCountParam;
            if (maxRetryCount.HasValue)
            {
                maxRetryCountParam = new ObjectParameter("MaxRetryCount", maxRetryCount);
            }
            else
            {
                maxRetryCountParam = new ObjectParameter("MaxRetryCount", typeof(int));
            }
    
            return ExecuteFunction<import_spBelviriaR07SelectUnprocessedRecords_Result>("import_spBelviriaR07SelectUnprocessedRecords", maxRetryCountParam);
        }
    
        /// <summary>
        /// Stages one Belviria R07 tender record. The tender date and time arrive as separate
        /// strings and are forwarded without parsing.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spBelviriaR07StageInsert(string vIN, string tenderDate, string railVendorCode, string truckVendorCode, string destinationDealerCode, string portBayLocation, string tenderTime, string railRampDestinationCode, string shipmentAutorizationCode, Nullable<int> eDIImportBatchID)
        {
            // Nine of the ten arguments are strings, so every vendor, dealer and location code is
            // passed verbatim; the only change is that null becomes a typed NULL.
            ObjectParameter vINParam;
            if (vIN != null)
            {
                vINParam = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParam = new ObjectParameter("VIN", typeof(string));
            }
    
            ObjectParameter tenderDateParam;
            if (tenderDate != null)
            {
                tenderDateParam = new ObjectParameter("TenderDate", tenderDate);
            }
            else
            {
                tenderDateParam = new ObjectParameter("TenderDate", typeof(string));
            }
    
            ObjectParameter railVendorCodeParam;
            if (railVendorCode != null)
            {
                railVendorCodeParam = new ObjectParameter("RailVendorCode", railVendorCode);
            }
            else
            {
                railVendorCodeParam = new ObjectParameter("RailVendorCode", typeof(string));
            }
    
            ObjectParameter truckVendorCodeParam;
            if (truckVendorCode != null)
            {
                truckVendorCodeParam = new ObjectParameter("TruckVendorCode", truckVendorCode);
            }
            else
            {
                truckVendorCodeParam = new ObjectParameter("TruckVendorCode", typeof(string));
            }
    
            ObjectParameter destinationDealerCodeParam;
            if (destinationDealerCode != null)
            {
                destinationDealerCodeParam = new ObjectParameter("DestinationDealerCode", destinationDealerCode);
            }
            else
            {
                destinationDealerCodeParam = new ObjectParameter("DestinationDealerCode", typeof(string));
            }
    
            ObjectParameter portBayLocationParam;
            if (portBayLocation != null)
            {
                portBayLocationParam = new ObjectParameter("PortBayLocation", portBayLocation);
            }
            else
            {
                portBayLocationParam = new ObjectParameter("PortBayLocation", typeof(string));
            }
    
            ObjectParameter tenderTimeParam;
            if (tenderTime != null)
            {
                tenderTimeParam = new ObjectParameter("TenderTime", tenderTime);
            }
            else
            {
                tenderTimeParam = new ObjectParameter("TenderTime", typeof(string));
            }
    
            ObjectParameter railRampDestinationCodeParam;
            if (railRampDestinationCode != null)
            {
                railRampDestinationCodeParam = new ObjectParameter("RailRampDestinationCode", railRampDestinationCode);
            }
            else
            {
                railRampDestinationCodeParam = new ObjectParameter("RailRampDestinationCode", typeof(string));
            }
    
            ObjectParameter shipmentAutorizationCodeParam;
            if (shipmentAutorizationCode != null)
            {
                // The quoted name ShipmentAutorizationCode must match the model's parameter name
                // character for character, because it is matched as a string and the compiler does
                // not check it.
                shipmentAutorizationCodeParam = new ObjectParameter("ShipmentAutorizationCode", shipmentAutorizationCode);
            }
            else
            {
                shipmentAutorizationCodeParam = new ObjectParameter("ShipmentAutorizationCode", typeof(string));
            }
    
            ObjectParameter eDIImportBatchIDParam;
            if (eDIImportBatchID.HasValue)
            {
                eDIImportBatchIDParam = new ObjectParameter("EDIImportBatchID", eDIImportBatchID);
            }
            else
            {
                // As in the R01 and R02 inserts, the batch ID is the only value-type argument, and
                // a null is sent as an int-typed NULL.
                eDIImportBatchIDParam = new ObjectParameter("EDIImportBatchID", typeof(int));
            }
    
            // Ten parameters are passed. TenderTime follows PortBayLocation rather than
            // TenderDate, mirroring the signature.
            return ExecuteFunction<Nullable<decimal>>("import_spBelviriaR07StageInsert", vINParam, tenderDateParam, railVendorCodeParam, truckVendorCodeParam, destinationDealerCodeParam, portBayLocationParam, tenderTimeParam, railRampDestinationCodeParam, shipmentAutorizationCodeParam, eDIImportBatchIDParam);
        }
    
        /// <summary>
        /// Fetches unprocessed Belviria R09 rows within the retry limit. This class has no matching
        /// insert for R09.
        /// </summary>
        public ObjectResult<import_spBelviriaR09SelectUnprocessedRecords_Result> import_spBelviriaR09SelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            // Built the same way as the other selects, so a null limit is sent as an int-typed
            // NULL.
            ObjectParameter maxRetryCountParam;
            if (maxRetryCount.HasValue)
            {
                maxRetryCountParam = new ObjectParameter("MaxRetryCount", maxRetryCount);
            }
            else
            {
                maxRetryCountParam = new ObjectParameter("MaxRetryCount", typeof(int));
            }
    
            // Returns R09 rows as import_spBelviriaR09SelectUnprocessedRecords_Result in an
            // ObjectResult that can be enumerated only once, like every result in this class.
            return ExecuteFunction<import_spBelviriaR09SelectUnprocessedRecords_Result>("import_spBelviriaR09SelectUnprocessedRecords", maxRetryCountParam);
        }
    }
}

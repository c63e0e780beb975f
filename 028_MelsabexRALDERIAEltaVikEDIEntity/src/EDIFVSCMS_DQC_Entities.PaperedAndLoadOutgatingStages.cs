/*
 * Exposes seven database stored procedures as typed methods on the EDIFVSCMS_DQC_Entities context,
 * so callers pass ordinary C# values instead of building database commands themselves. Every
 * method follows the same path: each argument becomes a named ObjectParameter, an argument with no
 * value becomes a parameter that carries only a type, and the whole set goes to ExecuteFunction
 * along with the procedure's name. The three long methods send a shared block of stage fields plus
 * a few extra ones and read back a single nullable number. The four short ones send one key and
 * read back rows of a dedicated result type. No state is kept between calls, so the methods can be
 * called in any order.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using System.Data.Metadata.Edm;

    public partial class EDIFVSCMS_DQC_Entities : BaseContext
    {
        /// <summary>
        /// Calls dqc_spPaperedStageInsert with 24 arguments: the 20 stage fields shared with the
        /// other two write calls, then VinToken, BayLocation, ParkZoneID and Token. Each argument
        /// is wrapped in its own ObjectParameter, and no argument is validated or defaulted here,
        /// so whatever the caller passes reaches the procedure unchanged. The result holds whatever
        /// values the procedure returns, read as nullable decimals. As with any ObjectResult, it
        /// can be enumerated only once, so a caller that needs the value more than once should copy
        /// it out first.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spPaperedStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vinToken, string bayLocation, Nullable<int> parkZoneID, string token)
        {
            // Declared without a value so that each branch below must assign it, which the
            // compiler checks. Every other parameter in this file follows the same two-branch
            // pattern.
            ObjectParameter stageIDParameter;
    
            // Only a missing value counts as NULL. For example, stageID = 42 is sent as 42, while
            // stageID = null takes the else branch. A value of 0 is a real value and is sent as 0.
            if (stageID.HasValue)
            {
                stageIDParameter = new ObjectParameter("StageID", stageID);
            }
            else
            {
                // A bare null carries no CLR type, so Entity Framework could not tell which
                // database type to use for it. Building the parameter from typeof(int) gives it
                // the int type and a null Value, so the procedure receives a typed NULL.
                stageIDParameter = new ObjectParameter("StageID", typeof(int));
            }
    
            ObjectParameter casperSourceIDParameter;
    
            // The string "CasperSourceID" is how this value is bound to the function import's
            // parameter. It must match the name declared in the model exactly, and renaming it
            // here alone would break the call.
            if (casperSourceID.HasValue)
            {
                casperSourceIDParameter = new ObjectParameter("CasperSourceID", casperSourceID);
            }
            else
            {
                casperSourceIDParameter = new ObjectParameter("CasperSourceID", typeof(int));
            }
    
            ObjectParameter eventSourceIDParameter;
    
            if (eventSourceID.HasValue)
            {
                eventSourceIDParameter = new ObjectParameter("EventSourceID", eventSourceID);
            }
            else
            {
                eventSourceIDParameter = new ObjectParameter("EventSourceID", typeof(int));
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
    
            ObjectParameter workDateParameter;
    
            // The full DateTime is passed as given, including any time-of-day part. Nothing here
            // truncates it to a date or converts its kind or zone.
            if (workDate.HasValue)
            {
                workDateParameter = new ObjectParameter("WorkDate", workDate);
            }
            else
            {
                workDateParameter = new ObjectParameter("WorkDate", typeof(System.DateTime));
            }
    
            ObjectParameter shiftParameter;
    
            // Shift 0 and shift null reach the procedure differently: 0 is sent as the number 0,
            // and only null becomes a typed NULL.
            if (shift.HasValue)
            {
                shiftParameter = new ObjectParameter("Shift", shift);
            }
            else
            {
                shiftParameter = new ObjectParameter("Shift", typeof(int));
            }
    
            ObjectParameter operatorParameter;
    
            // String arguments are tested against null instead of HasValue. An empty string "" is
            // therefore sent as an empty string, not as NULL. The @ only lets the C# keyword serve
            // as a name; the database side sees "Operator".
            if (@operator != null)
            {
                operatorParameter = new ObjectParameter("Operator", @operator);
            }
            else
            {
                operatorParameter = new ObjectParameter("Operator", typeof(string));
            }
    
            ObjectParameter eventDateParameter;
    
            // EventDate goes through the same rule as WorkDate. Each of the two dates can be NULL
            // on its own, independently of the other.
            if (eventDate.HasValue)
            {
                eventDateParameter = new ObjectParameter("EventDate", eventDate);
            }
            else
            {
                eventDateParameter = new ObjectParameter("EventDate", typeof(System.DateTime));
            }
    
            ObjectParameter tZOffsetParameter;
    
            // TZOffset is a decimal, so a fractional offset such as -5.5 is passed without
            // rounding. A null offset becomes a NULL typed as decimal.
            if (tZOffset.HasValue)
            {
                tZOffsetParameter = new ObjectParameter("TZOffset", tZOffset);
            }
            else
            {
                tZOffsetParameter = new ObjectParameter("TZOffset", typeof(decimal));
            }
    
            ObjectParameter eventTypeIDParameter;
    
            if (eventTypeID.HasValue)
            {
                eventTypeIDParameter = new ObjectParameter("EventTypeID", eventTypeID);
            }
            else
            {
                eventTypeIDParameter = new ObjectParameter("EventTypeID", typeof(int));
            }
    
            ObjectParameter authorizationRequestIDParameter;
    
            // AuthorizationRequestID is also the single key accepted by
            // dqc_spLoadOutgatingStageFetchByAuthorizationRequestID further down.
            if (authorizationRequestID.HasValue)
            {
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", authorizationRequestID);
            }
            else
            {
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", typeof(int));
            }
    
            ObjectParameter correctedStageIDParameter;
    
            // CorrectedStageID is an independent nullable int. Nothing in this method ties it to
            // StageID or requires the two to differ.
            if (correctedStageID.HasValue)
            {
                correctedStageIDParameter = new ObjectParameter("CorrectedStageID", correctedStageID);
            }
            else
            {
                correctedStageIDParameter = new ObjectParameter("CorrectedStageID", typeof(int));
            }
    
            ObjectParameter dQCEventIDParameter;
    
            if (dQCEventID.HasValue)
            {
                dQCEventIDParameter = new ObjectParameter("DQCEventID", dQCEventID);
            }
            else
            {
                dQCEventIDParameter = new ObjectParameter("DQCEventID", typeof(int));
            }
    
            ObjectParameter dQCExplanationParameter;
    
            // The explanation text is neither trimmed nor limited in length here. Any length limit
            // is applied by the database parameter or the procedure, not by this wrapper.
            if (dQCExplanation != null)
            {
                dQCExplanationParameter = new ObjectParameter("DQCExplanation", dQCExplanation);
            }
            else
            {
                dQCExplanationParameter = new ObjectParameter("DQCExplanation", typeof(string));
            }
    
            ObjectParameter parentIDParameter;
    
            if (parentID.HasValue)
            {
                parentIDParameter = new ObjectParameter("ParentID", parentID);
            }
            else
            {
                parentIDParameter = new ObjectParameter("ParentID", typeof(int));
            }
    
            ObjectParameter authorizationIDParameter;
    
            // AuthorizationID is the same key that dqc_spLoadOutgatingStageFetchByAuthorizationID
            // accepts.
            if (authorizationID.HasValue)
            {
                authorizationIDParameter = new ObjectParameter("AuthorizationID", authorizationID);
            }
            else
            {
                authorizationIDParameter = new ObjectParameter("AuthorizationID", typeof(int));
            }
    
            ObjectParameter markForDeleteParameter;
    
            // A nullable bool has three states, and all three are kept apart. true and false are
            // sent as they are, and only null becomes a NULL typed as bool, so false never turns
            // into NULL.
            if (markForDelete.HasValue)
            {
                markForDeleteParameter = new ObjectParameter("MarkForDelete", markForDelete);
            }
            else
            {
                markForDeleteParameter = new ObjectParameter("MarkForDelete", typeof(bool));
            }
    
            ObjectParameter isModifiedParameter;
    
            if (isModified.HasValue)
            {
                isModifiedParameter = new ObjectParameter("IsModified", isModified);
            }
            else
            {
                isModifiedParameter = new ObjectParameter("IsModified", typeof(bool));
            }
    
            ObjectParameter reasonCategoryIDParameter;
    
            if (reasonCategoryID.HasValue)
            {
                reasonCategoryIDParameter = new ObjectParameter("ReasonCategoryID", reasonCategoryID);
            }
            else
            {
                reasonCategoryIDParameter = new ObjectParameter("ReasonCategoryID", typeof(int));
            }
    
            ObjectParameter dQCReprocessCountParameter;
    
            // There is no range check on the reprocess count. A negative value, or int.MaxValue,
            // is passed through unchanged.
            if (dQCReprocessCount.HasValue)
            {
                dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", dQCReprocessCount);
            }
            else
            {
                dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", typeof(int));
            }
    
            ObjectParameter vinTokenParameter;
    
            // VinToken, BayLocation, ParkZoneID and Token appear only in the papered-stage calls.
            // The load-outgating insert takes LoadID in their place.
            if (vinToken != null)
            {
                vinTokenParameter = new ObjectParameter("VinToken", vinToken);
            }
            else
            {
                vinTokenParameter = new ObjectParameter("VinToken", typeof(string));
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
    
            ObjectParameter parkZoneIDParameter;
    
            if (parkZoneID.HasValue)
            {
                parkZoneIDParameter = new ObjectParameter("ParkZoneID", parkZoneID);
            }
            else
            {
                parkZoneIDParameter = new ObjectParameter("ParkZoneID", typeof(int));
            }
    
            ObjectParameter tokenParameter;
    
            // An empty token string is sent as an empty string. Only a null reference produces
            // NULL.
            if (token != null)
            {
                tokenParameter = new ObjectParameter("Token", token);
            }
            else
            {
                tokenParameter = new ObjectParameter("Token", typeof(string));
            }
    
            // The procedure runs inside ExecuteFunction, with the parameters bound by the names
            // given above. The generic argument makes each returned value come back as a decimal?
            // item, and the ObjectResult yields those values as it is enumerated.
            return this.ExecuteFunction<Nullable<decimal>>("dqc_spPaperedStageInsert", stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vinTokenParameter, bayLocationParameter, parkZoneIDParameter, tokenParameter);
        }
    
        /// <summary>
        /// Calls dqc_spPaperedStageUpdate with DqcID first, followed by the same 24 arguments the
        /// papered insert takes, for 25 in all. Unlike the insert, it reads the procedure's
        /// returned values as nullable ints.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spPaperedStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vinToken, string bayLocation, Nullable<int> parkZoneID, string token)
        {
            ObjectParameter dqcIDParameter;
    
            // A null dqcID is not rejected here; it is sent as a NULL typed as int. What the
            // procedure does with an update that has no key is decided in the database.
            if (dqcID.HasValue)
            {
                dqcIDParameter = new ObjectParameter("DqcID", dqcID);
            }
            else
            {
                dqcIDParameter = new ObjectParameter("DqcID", typeof(int));
            }
    
            // From here on, each parameter is built exactly as in the papered insert, with the
            // same names. A change to one field's handling therefore has to be repeated in every
            // method that sends that field.
            ObjectParameter stageIDParameter;
    
            if (stageID.HasValue)
            {
                stageIDParameter = new ObjectParameter("StageID", stageID);
            }
            else
            {
                stageIDParameter = new ObjectParameter("StageID", typeof(int));
            }
    
            ObjectParameter casperSourceIDParameter;
    
            if (casperSourceID.HasValue)
            {
                casperSourceIDParameter = new ObjectParameter("CasperSourceID", casperSourceID);
            }
            else
            {
                casperSourceIDParameter = new ObjectParameter("CasperSourceID", typeof(int));
            }
    
            ObjectParameter eventSourceIDParameter;
    
            if (eventSourceID.HasValue)
            {
                eventSourceIDParameter = new ObjectParameter("EventSourceID", eventSourceID);
            }
            else
            {
                eventSourceIDParameter = new ObjectParameter("EventSourceID", typeof(int));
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
    
            ObjectParameter workDateParameter;
    
            if (workDate.HasValue)
            {
                workDateParameter = new ObjectParameter("WorkDate", workDate);
            }
            else
            {
                workDateParameter = new ObjectParameter("WorkDate", typeof(System.DateTime));
            }
    
            ObjectParameter shiftParameter;
    
            if (shift.HasValue)
            {
                shiftParameter = new ObjectParameter("Shift", shift);
            }
            else
            {
                shiftParameter = new ObjectParameter("Shift", typeof(int));
            }
    
            ObjectParameter operatorParameter;
    
            // The same null-versus-empty rule applies in the update. Passing "" sends an empty
            // Operator, while passing null sends NULL.
            if (@operator != null)
            {
                operatorParameter = new ObjectParameter("Operator", @operator);
            }
            else
            {
                operatorParameter = new ObjectParameter("Operator", typeof(string));
            }
    
            ObjectParameter eventDateParameter;
    
            if (eventDate.HasValue)
            {
                eventDateParameter = new ObjectParameter("EventDate", eventDate);
            }
            else
            {
                eventDateParameter = new ObjectParameter("EventDate", typeof(System.DateTime));
            }
    
            ObjectParameter tZOffsetParameter;
    
            if (tZOffset.HasValue)
            {
                tZOffsetParameter = new ObjectParameter("TZOffset", tZOffset);
            }
            else
            {
                tZOffsetParameter = new ObjectParameter("TZOffset", typeof(decimal));
            }
    
            ObjectParameter eventTypeIDParameter;
    
            if (eventTypeID.HasValue)
            {
                eventTypeIDParameter = new ObjectParameter("EventTypeID", eventTypeID);
            }
            else
            {
                eventTypeIDParameter = new ObjectParameter("EventTypeID", typeof(int));
            }
    
            ObjectParameter authorizationRequestIDParameter;
    
            if (authorizationRequestID.HasValue)
            {
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", authorizationRequestID);
            }
            else
            {
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", typeof(int));
            }
    
            ObjectParameter correctedStageIDParameter;
    
            if (correctedStageID.HasValue)
            {
                correctedStageIDParameter = new ObjectParameter("CorrectedStageID", correctedStageID);
            }
            else
            {
                correctedStageIDParameter = new ObjectParameter("CorrectedStageID", typeof(int));
            }
    
            ObjectParameter dQCEventIDParameter;
    
            if (dQCEventID.HasValue)
            {
                dQCEventIDParameter = new ObjectParameter("DQCEventID", dQCEventID);
            }
            else
            {
                dQCEventIDParameter = new ObjectParameter("DQCEventID", typeof(int));
            }
    
            ObjectParameter dQCExplanationParameter;
    
            if (dQCExplanation != null)
            {
                dQCExplanationParameter = new ObjectParameter("DQCExplanation", dQCExplanation);
            }
            else
            {
                dQCExplanationParameter = new ObjectParameter("DQCExplanation", typeof(string));
            }
    
            ObjectParameter parentIDParameter;
    
            if (parentID.HasValue)
            {
                parentIDParameter = new ObjectParameter("ParentID", parentID);
            }
            else
            {
                parentIDParameter = new ObjectParameter("ParentID", typeof(int));
            }
    
            ObjectParameter authorizationIDParameter;
    
            if (authorizationID.HasValue)
            {
                authorizationIDParameter = new ObjectParameter("AuthorizationID", authorizationID);
            }
            else
            {
                authorizationIDParameter = new ObjectParameter("AuthorizationID", typeof(int));
            }
    
            ObjectParameter markForDeleteParameter;
    
            // false and null stay distinct in the update too, so a caller cannot clear
            // MarkForDelete by passing false and expect NULL.
            if (markForDelete.HasValue)
            {
                markForDeleteParameter = new ObjectParameter("MarkForDelete", markForDelete);
            }
            else
            {
                markForDeleteParameter = new ObjectParameter("MarkForDelete", typeof(bool));
            }
    
            ObjectParameter isModifiedParameter;
    
            if (isModified.HasValue)
            {
                isModifiedParameter = new ObjectParameter("IsModified", isModified);
            }
            else
            {
                isModifiedParameter = new ObjectParameter("IsModified", typeof(bool));
            }
    
            ObjectParameter reasonCategoryIDParameter;
    
            if (reasonCategoryID.HasValue)
            {
                reasonCategoryIDParameter = new ObjectParameter("ReasonCategoryID", reasonCategoryID);
            }
            else
            {
                reasonCategoryIDParameter = new ObjectParameter("ReasonCategoryID", typeof(int));
            }
    
            ObjectParameter dQCReprocessCountParameter;
    
            if (dQCReprocessCount.HasValue)
            {
                dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", dQCReprocessCount);
            }
            else
            {
                dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", typeof(int));
            }
    
            ObjectParameter vinTokenParameter;
    
            // The four papered-only fields follow the shared block here, just as they do in the
            // insert.
            if (vinToken != null)
            {
                vinTokenParameter = new ObjectParameter("VinToken", vinToken);
            }
            else
            {
                vinTokenParameter = new ObjectParameter("VinToken", typeof(string));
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
    
            ObjectParameter parkZoneIDParameter;
    
            if (parkZoneID.HasValue)
            {
                parkZoneIDParameter = new ObjectParameter("ParkZoneID", parkZoneID);
            }
            else
            {
                parkZoneIDParameter = new ObjectParameter("ParkZoneID", typeof(int));
            }
    
            ObjectParameter tokenParameter;
    
            if (token != null)
            {
                tokenParameter = new ObjectParameter("Token", token);
            }
            else
            {
                tokenParameter = new ObjectParameter("Token", typeof(string));
            }
    
            // The update's values come back as int? items. The single ObjectResult must be
            // enumerated before its contents can be read, and only once.
            return this.ExecuteFunction<Nullable<int>>("dqc_spPaperedStageUpdate", dqcIDParameter, stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vinTokenParameter, bayLocationParameter, parkZoneIDParameter, tokenParameter);
        }
    
        /// <summary>
        /// Sends one key to dqc_spLoadOutgatingStageFetchByAuthorizationID and returns its rows as
        /// dqc_spLoadOutgatingStageFetchByAuthorizationID_Result objects. Each returned row becomes
        /// one result object.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spLoadOutgatingStageFetchByAuthorizationID_Result> dqc_spLoadOutgatingStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            ObjectParameter authorizationIDParameter;
    
            // A null key is sent as a NULL typed as int instead of being refused. Whether that
            // matches any rows depends on the procedure's own filtering.
            if (authorizationID.HasValue)
            {
                authorizationIDParameter = new ObjectParameter("AuthorizationID", authorizationID);
            }
            else
            {
                authorizationIDParameter = new ObjectParameter("AuthorizationID", typeof(int));
            }
    
            // The generic argument decides how each row is materialised. The result type's members
            // must line up with the columns the procedure returns, or the read fails.
            return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spLoadOutgatingStageFetchByAuthorizationID_Result>("dqc_spLoadOutgatingStageFetchByAuthorizationID", authorizationIDParameter);
        }
    
        /// <summary>
        /// Mirrors the fetch by AuthorizationID above, but it keys on AuthorizationRequestID and
        /// uses that procedure's own result type.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spLoadOutgatingStageFetchByAuthorizationRequestID_Result> dqc_spLoadOutgatingStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            ObjectParameter authorizationRequestIDParameter;
    
            // The null rule is the same as in every other method: a missing ID becomes a NULL
            // typed as int.
            if (authorizationRequestID.HasValue)
            {
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", authorizationRequestID);
            }
            else
            {
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", typeof(int));
            }
    
            // The rows are read while the ObjectResult is enumerated, so the caller must consume
            // them before the single enumeration is finished.
            return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spLoadOutgatingStageFetchByAuthorizationRequestID_Result>("dqc_spLoadOutgatingStageFetchByAuthorizationRequestID", authorizationRequestIDParameter);
        }
    
        /// <summary>
        /// Fetches rows by DqcID, the same key that dqc_spPaperedStageUpdate takes as its first
        /// argument.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spLoadOutgatingStageFetchByID_Result> dqc_spLoadOutgatingStageFetchByID(Nullable<int> dqcID)
        {
            ObjectParameter dqcIDParameter;
    
            // dqcID 0 is sent as 0, and only null becomes NULL. Neither value is checked against
            // existing rows here.
            if (dqcID.HasValue)
            {
                dqcIDParameter = new ObjectParameter("DqcID", dqcID);
            }
            else
            {
                dqcIDParameter = new ObjectParameter("DqcID", typeof(int));
            }
    
            // Returns the rows as dqc_spLoadOutgatingStageFetchByID_Result objects. When no row
            // matches, the result simply enumerates to nothing.
            return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spLoadOutgatingStageFetchByID_Result>("dqc_spLoadOutgatingStageFetchByID", dqcIDParameter);
        }
    
        /// <summary>
        /// Fetches rows filtered by LocationID, one of the shared stage fields that all three write
        /// calls send.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spLoadOutgatingStageFetchByLocationID_Result> dqc_spLoadOutgatingStageFetchByLocationID(Nullable<int> locationID)
        {
            ObjectParameter locationIDParameter;
    
            // A missing location becomes a typed NULL, consistent with how the write calls send
            // LocationID.
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            // Any number of rows can come back for one location. The caller should enumerate the
            // ObjectResult once and keep the rows if they are needed again.
            return this.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spLoadOutgatingStageFetchByLocationID_Result>("dqc_spLoadOutgatingStageFetchByLocationID", locationIDParameter);
        }
    
        /// <summary>
        /// Calls dqc_spLoadOutgatingStageInsert with the 20 shared stage fields plus LoadID, 21
        /// arguments in all. It omits the four papered-only fields and, like the papered insert,
        /// reads the returned values as nullable decimals.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spLoadOutgatingStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string loadID)
        {
            // The shared block starts with StageID, in the same order and with the same names as
            // the papered insert.
            ObjectParameter stageIDParameter;
    
            if (stageID.HasValue)
            {
                stageIDParameter = new ObjectParameter("StageID", stageID);
            }
            else
            {
                stageIDParameter = new ObjectParameter("StageID", typeof(int));
            }
    
            ObjectParameter casperSourceIDParameter;
    
            if (casperSourceID.HasValue)
            {
                casperSourceIDParameter = new ObjectParameter("CasperSourceID", casperSourceID);
            }
            else
            {
                casperSourceIDParameter = new ObjectParameter("CasperSourceID", typeof(int));
            }
    
            ObjectParameter eventSourceIDParameter;
    
            if (eventSourceID.HasValue)
            {
                eventSourceIDParameter = new ObjectParameter("EventSourceID", eventSourceID);
            }
            else
            {
                eventSourceIDParameter = new ObjectParameter("EventSourceID", typeof(int));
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
    
            ObjectParameter workDateParameter;
    
            if (workDate.HasValue)
            {
                workDateParameter = new ObjectParameter("WorkDate", workDate);
            }
            else
            {
                workDateParameter = new ObjectParameter("WorkDate", typeof(System.DateTime));
            }
    
            ObjectParameter shiftParameter;
    
            // Shift 0 is sent as 0; only a null shift becomes a NULL typed as int.
            if (shift.HasValue)
            {
                shiftParameter = new ObjectParameter("Shift", shift);
            }
            else
            {
                shiftParameter = new ObjectParameter("Shift", typeof(int));
            }
    
            ObjectParameter operatorParameter;
    
            if (@operator != null)
            {
                operatorParameter = new ObjectParameter("Operator", @operator);
            }
            else
            {
                operatorParameter = new ObjectParameter("Operator", typeof(string));
            }
    
            ObjectParameter eventDateParameter;
    
            if (eventDate.HasValue)
            {
                eventDateParameter = new ObjectParameter("EventDate", eventDate);
            }
            else
            {
                eventDateParameter = new ObjectParameter("EventDate", typeof(System.DateTime));
            }
    
            ObjectParameter tZOffsetParameter;
    
            // A fractional offset such as 5.75 passes unchanged as a decimal, and a null offset
            // becomes NULL.
            if (tZOffset.HasValue)
            {
                tZOffsetParameter = new ObjectParameter("TZOffset", tZOffset);
            }
            else
            {
                tZOffsetParameter = new ObjectParameter("TZOffset", typeof(decimal));
            }
    
            ObjectParameter eventTypeIDParameter;
    
            if (eventTypeID.HasValue)
            {
                eventTypeIDParameter = new ObjectParameter("EventTypeID", eventTypeID);
            }
            else
            {
                eventTypeIDParameter = new ObjectParameter("EventTypeID", typeof(int));
            }
    
            ObjectParameter authorizationRequestIDParameter;
    
            if (authorizationRequestID.HasValue)
            {
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", authorizationRequestID);
            }
            else
            {
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", typeof(int));
            }
    
            ObjectParameter correctedStageIDParameter;
    
            if (correctedStageID.HasValue)
            {
                correctedStageIDParameter = new ObjectParameter("CorrectedStageID", correctedStageID);
            }
            else
            {
                correctedStageIDParameter = new ObjectParameter("CorrectedStageID", typeof(int));
            }
    
            ObjectParameter dQCEventIDParameter;
    
            if (dQCEventID.HasValue)
            {
                dQCEventIDParameter = new ObjectParameter("DQCEventID", dQCEventID);
            }
            else
            {
                dQCEventIDParameter = new ObjectParameter("DQCEventID", typeof(int));
            }
    
            ObjectParameter dQCExplanationParameter;
    
            if (dQCExplanation != null)
            {
                dQCExplanationParameter = new ObjectParameter("DQCExplanation", dQCExplanation);
            }
            else
            {
                dQCExplanationParameter = new ObjectParameter("DQCExplanation", typeof(string));
            }
    
            ObjectParameter parentIDParameter;
    
            if (parentID.HasValue)
            {
                parentIDParameter = new ObjectParameter("ParentID", parentID);
            }
            else
            {
                parentIDParameter = new ObjectParameter("ParentID", typeof(int));
            }
    
            ObjectParameter authorizationIDParameter;
    
            if (authorizationID.HasValue)
            {
                authorizationIDParameter = new ObjectParameter("AuthorizationID", authorizationID);
            }
            else
            {
                authorizationIDParameter = new ObjectParameter("AuthorizationID", typeof(int));
            }
    
            ObjectParameter markForDeleteParameter;
    
            // true and false are sent as they are, and null becomes a typed NULL, just as in the
            // papered calls.
            if (markForDelete.HasValue)
            {
                markForDeleteParameter = new ObjectParameter("MarkForDelete", markForDelete);
            }
            else
            {
                markForDeleteParameter = new ObjectParameter("MarkForDelete", typeof(bool));
            }
    
            ObjectParameter isModifiedParameter;
    
            if (isModified.HasValue)
            {
                isModifiedParameter = new ObjectParameter("IsModified", isModified);
            }
            else
            {
                isModifiedParameter = new ObjectParameter("IsModified", typeof(bool));
            }
    
            ObjectParameter reasonCategoryIDParameter;
    
            if (reasonCategoryID.HasValue)
            {
                reasonCategoryIDParameter = new ObjectParameter("ReasonCategoryID", reasonCategoryID);
            }
            else
            {
                reasonCategoryIDParameter = new ObjectParameter("ReasonCategoryID", typeof(int));
            }
    
            ObjectParameter dQCReprocessCountParameter;
    
            if (dQCReprocessCount.HasValue)
            {
                dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", dQCReprocessCount);
            }
            else
            {
                dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", typeof(int));
            }
    
            ObjectParameter loadIDParameter;
    
            // LoadID is a string, so it is tested against null. An empty LoadID is sent as "", not
            // as NULL.
            if (loadID != null)
            {
                loadIDParameter = new ObjectParameter("LoadID", loadID);
            }
            else
            {
                loadIDParameter = new ObjectParameter("LoadID", typeof(string));
            }
    
            // The call takes the same shape as the papered insert, but it ends with LoadID instead
            // of the four papered-only parameters.
            return this.ExecuteFunction<Nullable<decimal>>("dqc_spLoadOutgatingStageInsert", stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, loadIDParameter);
        }
    }
}

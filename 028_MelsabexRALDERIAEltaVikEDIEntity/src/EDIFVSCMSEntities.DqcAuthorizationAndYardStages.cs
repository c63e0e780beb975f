/*
 * Exposes stored-procedure calls for DQC events and their six stages (yard inspection,
 * accessorization, billable move, correction, drive away and inventory) on the EDIFVSCMSEntities
 * context. Each one is a one-line method that passes every argument, unchanged and in the same
 * position, to the same-named method on EDIFVSCMS_DQC_Entities_Instance and returns that method's
 * ObjectResult. No method here checks, converts or defaults a value, so nulls and out-of-range
 * numbers reach the delegate exactly as the caller gave them. Each stage has the same set of
 * calls: fetches keyed by authorization ID, authorization request ID, DQC ID or location ID; an
 * insert returning decimal? rows; and an update, keyed by a leading dqcID, returning int? rows.
 * The only state the methods share is the delegate instance that every one of them reads.
 */
using System;
using System.Data.Objects;
using Melsabex.RALDERIA.EltaVik.EDI.Entity;



namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    #region RALDERIAEntities

    public partial class EDIFVSCMSEntities : IDisposable
    {
        #region DQC Event Module Stored Proc

        /// <summary>
        /// Update keyed by dqcID that carries the same twenty leading event fields as the stage
        /// inserts, from stageID through dQCReprocessCount, and then two strings, vIN and token.
        /// Because those two strings sit next to each other, a call with them swapped still
        /// compiles and sends each value into the other's slot. This method has no insert
        /// counterpart in this class.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spTokenAssignStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, string token)
        {
            // Arguments are positional, so this call must keep the declared order exactly. The @
            // in @operator is C# verbatim-identifier syntax, needed because operator is a keyword.
            // It only changes how the name is written in source, not the value passed.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spTokenAssignStageUpdate(dqcID, stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vIN, token);
        }

        /// <summary>
        /// The narrow updates from here to dqc_spUpdateMarkForDelete each take a dqcEvent string
        /// ahead of their keys. The string passes through as given, and nothing in this class
        /// compares it with a fixed set of values. An empty or null string therefore reaches the
        /// delegate just the same.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spUpdateAuthorizationID(string dqcEvent, Nullable<int> dqcID, Nullable<int> authorizationID, Nullable<int> eventSourceID)
        {
            // Forwards dqcEvent, dqcID, authorizationID and eventSourceID in that order. Of the
            // four narrow updates, only this one takes eventSourceID.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spUpdateAuthorizationID(dqcEvent, dqcID, authorizationID, eventSourceID);
        }

        /// <summary>
        /// Same shape as dqc_spUpdateAuthorizationID without eventSourceID: dqcEvent first, then
        /// dqcID, then the new authorizationRequestID.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spUpdateAuthorizationRequestID(string dqcEvent, Nullable<int> dqcID, Nullable<int> authorizationRequestID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spUpdateAuthorizationRequestID(dqcEvent, dqcID, authorizationRequestID);
        }

        /// <summary>
        /// Parameter order differs from its neighbours: correctedStageID comes before dqcID here,
        /// while the other narrow updates put dqcID straight after dqcEvent. Both are int?, so a
        /// caller who copies the sibling pattern swaps the two values without any compile error.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spUpdateCorrectedStageIDByID(string dqcEvent, Nullable<int> correctedStageID, Nullable<int> dqcID)
        {
            // Forwards in the same correctedStageID-then-dqcID order as declared. Changing the
            // order on only one side would silently exchange the two values.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spUpdateCorrectedStageIDByID(dqcEvent, correctedStageID, dqcID);
        }


        /// <summary>
        /// markForDelete is bool?, so the caller can send true, false or null, and each reaches the
        /// delegate as a separate value. How a null is treated is left to the called procedure, not
        /// to this code.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spUpdateMarkForDelete(string dqcEvent, Nullable<int> dqcID, Nullable<bool> markForDelete)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spUpdateMarkForDelete(dqcEvent, dqcID, markForDelete);
        }

        /// <summary>
        /// Returns typed rows of dqc_spReasonSummaryFetchByRequestAuthID_Result rather than
        /// scalars. The key is named requestAuthID here, which differs from authorizationRequestID
        /// used by the stage fetches, but it is passed through as a plain int?.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spReasonSummaryFetchByRequestAuthID_Result> dqc_spReasonSummaryFetchByRequestAuthID(string dqcEvent, Nullable<int> requestAuthID)
        {
            // An ObjectResult<T> from System.Data.Objects can be enumerated only once. A caller
            // that needs the rows twice should copy them first, for example with ToList().
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spReasonSummaryFetchByRequestAuthID(dqcEvent, requestAuthID);
        }

        /// <summary>
        /// Returns a sequence of int? rather than a single value, so the caller has to choose a
        /// row. For example, calling FirstOrDefault() on an empty result gives null, not 0. A row
        /// whose value is null also gives null, so the two cases look the same.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spLocationIDFetchByAuthRequestID(string dqcEvent, Nullable<int> authRequestID)
        {
            // dqcEvent comes before authRequestID, matching the order used by the reason-summary
            // fetch above.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spLocationIDFetchByAuthRequestID(dqcEvent, authRequestID);
        }

        /// <summary>
        /// Takes no arguments, so each call returns whatever the delegate produces at that moment.
        /// Nothing is cached in this class between calls.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spFetchListofEventsForAuthorizationEmailAlert_Result> dqc_spFetchListofEventsForAuthorizationEmailAlert()
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spFetchListofEventsForAuthorizationEmailAlert();
        }

        #endregion


        #region DQC Event Module Stored Proc Yard Inspection Stage

        /// <summary>
        /// Yard inspection fetches: four lookups that each take one int? key and return typed rows.
        /// This one filters by authorizationID.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spYardInspectionStageFetchByAuthorizationID_Result> dqc_spYardInspectionStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            // ObjectResult<T> also implements IDisposable. Enumerating it inside a using block, or
            // to the end, releases the underlying reader.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spYardInspectionStageFetchByAuthorizationID(authorizationID);
        }

        /// <summary>
        /// Yard inspection rows keyed by authorizationRequestID, which is a separate parameter from
        /// the authorizationID used by the previous method.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spYardInspectionStageFetchByAuthorizationRequestID_Result> dqc_spYardInspectionStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spYardInspectionStageFetchByAuthorizationRequestID(authorizationRequestID);
        }

        /// <summary>
        /// Keyed by dqcID, the same identifier that dqc_spYardInspectionStageUpdate takes as its
        /// first argument.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spYardInspectionStageFetchByID_Result> dqc_spYardInspectionStageFetchByID(Nullable<int> dqcID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spYardInspectionStageFetchByID(dqcID);
        }

        /// <summary>
        /// Keyed by locationID, which is one of the twenty common event fields that every stage
        /// insert takes.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spYardInspectionStageFetchByLocationID_Result> dqc_spYardInspectionStageFetchByLocationID(Nullable<int> locationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spYardInspectionStageFetchByLocationID(locationID);
        }

        /// <summary>
        /// Insert returns ObjectResult&lt;decimal?&gt;, while the matching update returns int?. A
        /// caller that needs an int has to convert: a row value of 42m cast with (int) gives 42,
        /// but casting a null decimal? to int throws InvalidOperationException. The yard-specific
        /// tail pairs int? fields (areaID/areaSubID, typeID/typeSubID, severityID/severitySubID),
        /// so swapping a value within a pair compiles silently.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spYardInspectionStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, Nullable<int> parkZoneID, string vinToken, Nullable<int> areaID, Nullable<int> areaSubID, Nullable<int> typeID, Nullable<int> typeSubID, Nullable<int> severityID, Nullable<int> severitySubID, Nullable<int> claimID, Nullable<int> causeID, string bayLocation, Nullable<int> statusID, string comments, Nullable<int> carrierID)
        {
            // Passes all thirty-four arguments in declared order. Here parkZoneID comes before
            // vinToken, which is the reverse of the correction-stage methods.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spYardInspectionStageInsert(stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, parkZoneID, vinToken, areaID, areaSubID, typeID, typeSubID, severityID, severitySubID, claimID, causeID, bayLocation, statusID, comments, carrierID);
        }

        /// <summary>
        /// Same field list as dqc_spYardInspectionStageInsert, with dqcID added in front to
        /// identify the record. Callers building both calls from one object must shift every
        /// argument by one position.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spYardInspectionStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, Nullable<int> parkZoneID, string vinToken, Nullable<int> areaID, Nullable<int> areaSubID, Nullable<int> typeID, Nullable<int> typeSubID, Nullable<int> severityID, Nullable<int> severitySubID, Nullable<int> claimID, Nullable<int> causeID, string bayLocation, Nullable<int> statusID, string comments, Nullable<int> carrierID)
        {
            // Because stageID, casperSourceID, eventSourceID and locationID are all int? and
            // adjacent, a one-slot shift here compiles. For example, passing stageID 3 and
            // casperSourceID 5 in reverse sends 5 as the stage and 3 as the source.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spYardInspectionStageUpdate(dqcID, stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, parkZoneID, vinToken, areaID, areaSubID, typeID, typeSubID, severityID, severitySubID, claimID, causeID, bayLocation, statusID, comments, carrierID);
        }

        #endregion

        #region DQC Event Module Stored Proc Correction Stage

        /// <summary>
        /// Correction-stage insert placed in this region; the correction-stage fetches and update
        /// sit in a later region with the same name. The tail puts vinToken before parkZoneID, then
        /// four strings in a row (productionStatus, bayLocation, bay, row) and two more (comments,
        /// driver). A reordering among those strings is not caught by the compiler.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spCorrectionStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vinToken, Nullable<int> parkZoneID, string productionStatus, string bayLocation, string bay, string row, Nullable<int> statusID, string comments, string driver)
        {
            // Forwards the twenty-nine arguments in declared order. Keep this order matched
            // exactly with dqc_spCorrectionStageUpdate, which uses the same tail.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spCorrectionStageInsert(stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vinToken, parkZoneID, productionStatus, bayLocation, bay, row, statusID, comments, driver);
        }

        /// <summary>
        /// Accessorization fetches: the same four-key pattern as the other stages, each returning
        /// its own typed result row class.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spAccessorizationStageFetchByAuthorizationID_Result> dqc_spAccessorizationStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spAccessorizationStageFetchByAuthorizationID(authorizationID);
        }

        /// <summary>
        /// Keyed by authorizationRequestID. Pass null here only if the called procedure accepts it;
        /// this wrapper does not check.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spAccessorizationStageFetchByAuthorizationRequestID_Result> dqc_spAccessorizationStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spAccessorizationStageFetchByAuthorizationRequestID(authorizationRequestID);
        }

        /// <summary>
        /// Keyed by dqcID, the identifier that dqc_spAccessorizationStageUpdate takes as its first
        /// argument.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spAccessorizationStageFetchByID_Result> dqc_spAccessorizationStageFetchByID(Nullable<int> dqcID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spAccessorizationStageFetchByID(dqcID);
        }

        /// <summary>
        /// Keyed by locationID, returning dqc_spAccessorizationStageFetchByLocationID_Result rows.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spAccessorizationStageFetchByLocationID_Result> dqc_spAccessorizationStageFetchByLocationID(Nullable<int> locationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spAccessorizationStageFetchByLocationID(locationID);
        }

        /// <summary>
        /// The accessorization tail is vINToken, customerOptionCode, customerOptionActionID,
        /// partNumber and a decimal? reading. customerOptionCode and partNumber are both strings
        /// separated by one int?, so their types guard against a direct swap only when that int?
        /// sits between them.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spAccessorizationStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vINToken, string customerOptionCode, Nullable<int> customerOptionActionID, string partNumber, Nullable<decimal> reading)
        {
            // Argument order is passed through unchanged. The parameter is spelled vINToken here
            // but holds the same position after dQCReprocessCount as vinToken does in the other
            // stages.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spAccessorizationStageInsert(stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vINToken, customerOptionCode, customerOptionActionID, partNumber, reading);
        }

        /// <summary>
        /// Update takes dqcID followed by the full accessorization insert list. It returns int?
        /// rows, in contrast to the decimal? rows of the insert.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spAccessorizationStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vINToken, string customerOptionCode, Nullable<int> customerOptionActionID, string partNumber, Nullable<decimal> reading)
        {
            // Forwards all twenty-six arguments. The field list of this call and of the insert
            // must change together if the procedure signatures change.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spAccessorizationStageUpdate(dqcID, stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vINToken, customerOptionCode, customerOptionActionID, partNumber, reading);
        }

        #endregion

        #region DQC Event Module Stored Proc Billable Move Stage

        /// <summary>
        /// Billable move fetches, keyed in turn by authorizationID, authorizationRequestID, dqcID
        /// and locationID.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spBillableMoveStageFetchByAuthorizationID_Result> dqc_spBillableMoveStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spBillableMoveStageFetchByAuthorizationID(authorizationID);
        }

        /// <summary>
        /// Returns dqc_spBillableMoveStageFetchByAuthorizationRequestID_Result rows for one
        /// authorizationRequestID.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spBillableMoveStageFetchByAuthorizationRequestID_Result> dqc_spBillableMoveStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spBillableMoveStageFetchByAuthorizationRequestID(authorizationRequestID);
        }

        /// <summary>
        /// Single-key lookup by dqcID, passed through as an int?.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spBillableMoveStageFetchByID_Result> dqc_spBillableMoveStageFetchByID(Nullable<int> dqcID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spBillableMoveStageFetchByID(dqcID);
        }

        /// <summary>
        /// Lookup by locationID, passed through as an int?.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spBillableMoveStageFetchByLocationID_Result> dqc_spBillableMoveStageFetchByLocationID(Nullable<int> locationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spBillableMoveStageFetchByLocationID(locationID);
        }

        /// <summary>
        /// Signature is identical to dqc_spInventoryStageInsert: the same twenty common fields,
        /// then vinToken, parkZoneID, bayLocation and statusID. Calling the wrong one of the two
        /// therefore compiles with the same arguments and writes to the other stage's procedure.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spBillableMoveStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vinToken, Nullable<int> parkZoneID, string bayLocation, Nullable<int> statusID)
        {
            // Forwards the twenty-four arguments in declared order to the billable move insert on
            // the delegate.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spBillableMoveStageInsert(stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vinToken, parkZoneID, bayLocation, statusID);
        }

        /// <summary>
        /// Billable move update takes dqcID plus the insert's list. Its parameter list matches
        /// dqc_spInventoryStageUpdate exactly, so only the method name separates the two stages.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spBillableMoveStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vinToken, Nullable<int> parkZoneID, string bayLocation, Nullable<int> statusID)
        {
            // Returns the int? rows from the delegate's billable move update without reading them.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spBillableMoveStageUpdate(dqcID, stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vinToken, parkZoneID, bayLocation, statusID);
        }
        #endregion


        #region DQC Event Module Stored Proc Correction Stage

        /// <summary>
        /// Correction-stage fetches. They return their own result row classes, separate from the
        /// insert placed in the earlier correction region.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spCorrectionStageFetchByAuthorizationID_Result> dqc_spCorrectionStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spCorrectionStageFetchByAuthorizationID(authorizationID);
        }

        /// <summary>
        /// Correction rows for one authorizationRequestID.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spCorrectionStageFetchByAuthorizationRequestID_Result> dqc_spCorrectionStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spCorrectionStageFetchByAuthorizationRequestID(authorizationRequestID);
        }

        /// <summary>
        /// Correction row lookup by dqcID, the key dqc_spCorrectionStageUpdate takes first.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spCorrectionStageFetchByID_Result> dqc_spCorrectionStageFetchByID(Nullable<int> dqcID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spCorrectionStageFetchByID(dqcID);
        }

        /// <summary>
        /// Correction rows for one locationID.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spCorrectionStageFetchByLocationID_Result> dqc_spCorrectionStageFetchByLocationID(Nullable<int> locationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spCorrectionStageFetchByLocationID(locationID);
        }

        /// <summary>
        /// Correction update: dqcID, then the same twenty-nine fields as
        /// dqc_spCorrectionStageInsert, including the four adjacent strings productionStatus,
        /// bayLocation, bay and row, whose order the compiler cannot check.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spCorrectionStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vinToken, Nullable<int> parkZoneID, string productionStatus, string bayLocation, string bay, string row, Nullable<int> statusID, string comments, string driver)
        {
            // Forwards thirty arguments. vinToken again comes before parkZoneID, matching the
            // correction insert rather than the yard inspection methods.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spCorrectionStageUpdate(dqcID, stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vinToken, parkZoneID, productionStatus, bayLocation, bay, row, statusID, comments, driver);
        }

        #endregion


        #region DQC Event Module Stored Proc Drive Away Stage

        /// <summary>
        /// Drive away fetches, following the same four-key pattern as the other stages.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spDriveAwayStageFetchByAuthorizationID_Result> dqc_spDriveAwayStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spDriveAwayStageFetchByAuthorizationID(authorizationID);
        }

        /// <summary>
        /// Drive away rows for one authorizationRequestID.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spDriveAwayStageFetchByAuthorizationRequestID_Result> dqc_spDriveAwayStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spDriveAwayStageFetchByAuthorizationRequestID(authorizationRequestID);
        }

        /// <summary>
        /// Drive away lookup by dqcID.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spDriveAwayStageFetchByID_Result> dqc_spDriveAwayStageFetchByID(Nullable<int> dqcID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spDriveAwayStageFetchByID(dqcID);
        }

        /// <summary>
        /// Drive away rows for one locationID.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spDriveAwayStageFetchByLocationID_Result> dqc_spDriveAwayStageFetchByLocationID(Nullable<int> locationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spDriveAwayStageFetchByLocationID(locationID);
        }

        /// <summary>
        /// Drive away insert uses a vIN string where the other stages use a token field, then three
        /// adjacent int? keys (carrierID, originLocationID, destinationLocationID) and two strings
        /// (driver, plateNumber). originLocationID and destinationLocationID are separate from the
        /// common locationID field, and all three travel independently.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spDriveAwayStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, Nullable<int> carrierID, Nullable<int> originLocationID, Nullable<int> destinationLocationID, string driver, string plateNumber)
        {
            // Swapping originLocationID and destinationLocationID compiles, because both are int?.
            // Keep the order matched with the declaration.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spDriveAwayStageInsert(stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vIN, carrierID, originLocationID, destinationLocationID, driver, plateNumber);
        }

        /// <summary>
        /// Update adds a leading dqcID to the drive away insert list and returns int? rows.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spDriveAwayStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, Nullable<int> carrierID, Nullable<int> originLocationID, Nullable<int> destinationLocationID, string driver, string plateNumber)
        {
            // Forwards all twenty-seven arguments in declared order.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spDriveAwayStageUpdate(dqcID, stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vIN, carrierID, originLocationID, destinationLocationID, driver, plateNumber);
        }

        #endregion


        #region DQC Event Module Stored Proc Inventory Stage

        /// <summary>
        /// Inventory fetches: the last group of the same four-key pattern.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spInventoryStageFetchByAuthorizationID_Result> dqc_spInventoryStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spInventoryStageFetchByAuthorizationID(authorizationID);
        }

        /// <summary>
        /// Inventory rows for one authorizationRequestID.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spInventoryStageFetchByAuthorizationRequestID_Result> dqc_spInventoryStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spInventoryStageFetchByAuthorizationRequestID(authorizationRequestID);
        }

        /// <summary>
        /// Inventory lookup by dqcID.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spInventoryStageFetchByID_Result> dqc_spInventoryStageFetchByID(Nullable<int> dqcID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spInventoryStageFetchByID(dqcID);
        }

        /// <summary>
        /// Inventory rows for one locationID.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.dqc_spInventoryStageFetchByLocationID_Result> dqc_spInventoryStageFetchByLocationID(Nullable<int> locationID)
        {
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spInventoryStageFetchByLocationID(locationID);
        }

        /// <summary>
        /// Shares its full parameter list with dqc_spBillableMoveStageInsert. Only the method name
        /// decides which stage's procedure receives the row.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spInventoryStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vinToken, Nullable<int> parkZoneID, string bayLocation, Nullable<int> statusID)
        {
            // Returns the delegate's decimal? rows. Convert them with care, since casting a null
            // decimal? to int throws.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spInventoryStageInsert(stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vinToken, parkZoneID, bayLocation, statusID);
        }

        /// <summary>
        /// Inventory update with dqcID first, then the same list as the inventory insert.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spInventoryStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vinToken, Nullable<int> parkZoneID, string bayLocation, Nullable<int> statusID)
        {
            // Last wrapper in the class. Like every other method here, it forwards the arguments
            // unchanged and returns the delegate's result as it is.
            return EDIFVSCMS_DQC_Entities_Instance.dqc_spInventoryStageUpdate(dqcID, stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vinToken, parkZoneID, bayLocation, statusID);
        }

        #endregion
    }

    #endregion
}

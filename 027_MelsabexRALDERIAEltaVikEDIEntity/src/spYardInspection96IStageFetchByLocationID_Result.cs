/*
 * Declares a mutable row type whose properties each wrap one private field, holding a staged
 * record together with its DQC event, explanation, error text, reprocess count and area, type,
 * severity, claim and cause IDs. Values pass straight through the setters and getters with no
 * checks, conversion or events, so whatever a caller writes is exactly what is read back. The
 * fields are marked DebuggerBrowsable(Never), which keeps the debugger view to the properties
 * alone. The non-nullable members fdDqcID, fdStageID, fdDQCEventID, fdCreateDate and
 * fdDQCReprocessCount always hold a value, while the rest start as null until set.
 */
using System;
namespace Melsabex.RALDERIA.EltaVik.EDI.Entity
{
    using System.Diagnostics;

    public class dqc_spYardInspection96IStageFetchByLocationID_Result
    {
        /// <summary>
        /// fdDqcID and fdStageID are plain int, so a fresh instance reads 0 for both, and a lookup
        /// keyed on either cannot tell an unset row from ID 0.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private int _fdDqcID;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private int _fdStageID;

        /// <summary>
        /// Nullable&lt;int&gt; is the same type as int?. HasValue is false until a value is
        /// assigned, and reading .Value on such an unset field throws InvalidOperationException.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<int> _fdCasperSourceID;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<int> _fdEventSourceID;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<int> _fdLocationID;

        /// <summary>
        /// fdWorkDate and fdEventDate are separate nullable dates, so either one may be set while
        /// the other stays null.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<System.DateTime> _fdWorkDate;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<int> _fdShift;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _fdOperator;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<System.DateTime> _fdEventDate;

        /// <summary>
        /// fdTZOffset is a bare nullable int with no unit or sign rule stated here, and nothing in
        /// this class applies it to fdEventDate.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<int> _fdTZOffset;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<int> _fdEventTypeID;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<int> _fdAuthorizationRequestID;

        /// <summary>
        /// fdCorrectedStageID is a second, nullable stage reference held alongside the required
        /// fdStageID, and nothing ties the two together.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<int> _fdCorrectedStageID;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private int _fdDQCEventID;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _fdDQCExplanation;

        /// <summary>
        /// fdCreateDate is a non-nullable DateTime, so if never set it reads DateTime.MinValue
        /// rather than null, and any check for a missing date must compare against that value.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private System.DateTime _fdCreateDate;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<int> _fdParentID;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<int> _fdAuthorizationID;

        /// <summary>
        /// fdMarkForDelete and fdIsModified have three states: true, false or null. For a null
        /// value, x == true and x != false give different answers.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<bool> _fdMarkForDelete;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<bool> _fdIsModified;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<int> _fdReasonCategoryID;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _fdErrorMsg;

        /// <summary>
        /// fdDQCReprocessCount is a plain int that starts at 0, and no code here increments or
        /// bounds it.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private int _fdDQCReprocessCount;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _fdVinToken;

        /// <summary>
        /// AreaID/AreaSubID, TypeID/TypeSubID and SeverityID/SeveritySubID come in pairs, while
        /// ClaimID and CauseID stand alone. Nothing here requires a sub ID to be null when its main
        /// ID is.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<int> _fdAreaID;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<int> _fdAreaSubID;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<int> _fdTypeID;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<int> _fdTypeSubID;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<int> _fdSeverityID;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<int> _fdSeveritySubID;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<int> _fdClaimID;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<int> _fdCauseID;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _fdComments;

        /// <summary>
        /// Each property below passes straight to its field, in the same order as the field block
        /// above, so adding a member means adding both a field and a property.
        /// </summary>
        public int fdDqcID { get => _fdDqcID; set => _fdDqcID = value; }

        public int fdStageID { get => _fdStageID; set => _fdStageID = value; }

        public Nullable<int> fdCasperSourceID { get => _fdCasperSourceID; set => _fdCasperSourceID = value; }

        public Nullable<int> fdEventSourceID { get => _fdEventSourceID; set => _fdEventSourceID = value; }

        public Nullable<int> fdLocationID { get => _fdLocationID; set => _fdLocationID = value; }

        public Nullable<System.DateTime> fdWorkDate { get => _fdWorkDate; set => _fdWorkDate = value; }

        public Nullable<int> fdShift { get => _fdShift; set => _fdShift = value; }

        public string fdOperator { get => _fdOperator; set => _fdOperator = value; }

        public Nullable<System.DateTime> fdEventDate { get => _fdEventDate; set => _fdEventDate = value; }

        public Nullable<int> fdTZOffset { get => _fdTZOffset; set => _fdTZOffset = value; }

        public Nullable<int> fdEventTypeID { get => _fdEventTypeID; set => _fdEventTypeID = value; }

        public Nullable<int> fdAuthorizationRequestID { get => _fdAuthorizationRequestID; set => _fdAuthorizationRequestID = value; }

        public Nullable<int> fdCorrectedStageID { get => _fdCorrectedStageID; set => _fdCorrectedStageID = value; }

        public int fdDQCEventID { get => _fdDQCEventID; set => _fdDQCEventID = value; }

        public string fdDQCExplanation { get => _fdDQCExplanation; set => _fdDQCExplanation = value; }

        public System.DateTime fdCreateDate { get => _fdCreateDate; set => _fdCreateDate = value; }

        public Nullable<int> fdParentID { get => _fdParentID; set => _fdParentID = value; }

        public Nullable<int> fdAuthorizationID { get => _fdAuthorizationID; set => _fdAuthorizationID = value; }

        public Nullable<bool> fdMarkForDelete { get => _fdMarkForDelete; set => _fdMarkForDelete = value; }

        public Nullable<bool> fdIsModified { get => _fdIsModified; set => _fdIsModified = value; }

        public Nullable<int> fdReasonCategoryID { get => _fdReasonCategoryID; set => _fdReasonCategoryID = value; }

        public string fdErrorMsg { get => _fdErrorMsg; set => _fdErrorMsg = value; }

        public int fdDQCReprocessCount { get => _fdDQCReprocessCount; set => _fdDQCReprocessCount = value; }

        public string fdVinToken { get => _fdVinToken; set => _fdVinToken = value; }

        public Nullable<int> fdAreaID { get => _fdAreaID; set => _fdAreaID = value; }

        public Nullable<int> fdAreaSubID { get => _fdAreaSubID; set => _fdAreaSubID = value; }

        public Nullable<int> fdTypeID { get => _fdTypeID; set => _fdTypeID = value; }

        public Nullable<int> fdTypeSubID { get => _fdTypeSubID; set => _fdTypeSubID = value; }

        public Nullable<int> fdSeverityID { get => _fdSeverityID; set => _fdSeverityID = value; }

        public Nullable<int> fdSeveritySubID { get => _fdSeveritySubID; set => _fdSeveritySubID = value; }

        public Nullable<int> fdClaimID { get => _fdClaimID; set => _fdClaimID = value; }

        public Nullable<int> fdCauseID { get => _fdCauseID; set => _fdCauseID = value; }

        public string fdComments { get => _fdComments; set => _fdComments = value; }
    }
}

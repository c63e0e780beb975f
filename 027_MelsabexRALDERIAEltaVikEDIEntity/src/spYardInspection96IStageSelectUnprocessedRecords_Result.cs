/*
 * Declares a mutable row type for a staged record, in which each public property reads and writes
 * one private field with nothing in between. It carries most of the same stage, event, location,
 * operator and inspection-code fields as dqc_spYardInspection96IStageFetchByLocationID_Result. It
 * adds fdProcessBeginDate, fdProcessEndDate and fdRetryCount, and it lacks the DQC ID, event,
 * explanation, parent, authorization, reason-category and flag fields. fdStageID, fdRetryCount,
 * fdDQCReprocessCount and fdCreateDate are non-nullable, and every other member starts null.
 */
using System;
namespace Melsabex.RALDERIA.EltaVik.EDI.Entity
{
    using System.Diagnostics;

    public class import_spYardInspection96IStageSelectUnprocessedRecords_Result
    {
        /// <summary>
        /// fdStageID is the only non-nullable ID, so a new instance reads stage 0 until a caller
        /// sets it.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private int _fdStageID;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<int> _fdCasperSourceID;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<int> _fdEventTypeID;

        /// <summary>
        /// fdEventDate and fdTZOffset are held apart, and no code here combines them, so any
        /// time-zone shift is left to the caller.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<System.DateTime> _fdEventDate;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<int> _fdTZOffset;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<int> _fdLocationID;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<System.DateTime> _fdWorkDate;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<int> _fdShift;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _fdOperator;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _fdVinToken;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _fdComments;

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

        /// <summary>
        /// fdProcessBeginDate and fdProcessEndDate are independent nullable dates. Nothing enforces
        /// that begin comes before end, and a set begin with a null end is accepted.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<System.DateTime> _fdProcessBeginDate;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<System.DateTime> _fdProcessEndDate;

        /// <summary>
        /// fdErrorMsg is a plain string with no length limit here, and null and empty are distinct
        /// values.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _fdErrorMsg;

        /// <summary>
        /// fdRetryCount and fdDQCReprocessCount are separate int counters that both start at 0, and
        /// this class neither increments nor caps either one.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private int _fdRetryCount;

        /// <summary>
        /// Unlike the other dates in this class, fdCreateDate reads DateTime.MinValue when never
        /// set, not null.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private System.DateTime _fdCreateDate;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<int> _fdEventSourceID;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private int _fdDQCReprocessCount;

        /// <summary>
        /// The properties pass values through unchanged, so any defaults beyond the type defaults
        /// come only from whoever fills the instance.
        /// </summary>
        public int fdStageID { get => _fdStageID; set => _fdStageID = value; }

        public Nullable<int> fdCasperSourceID { get => _fdCasperSourceID; set => _fdCasperSourceID = value; }

        public Nullable<int> fdEventTypeID { get => _fdEventTypeID; set => _fdEventTypeID = value; }

        public Nullable<System.DateTime> fdEventDate { get => _fdEventDate; set => _fdEventDate = value; }

        public Nullable<int> fdTZOffset { get => _fdTZOffset; set => _fdTZOffset = value; }

        public Nullable<int> fdLocationID { get => _fdLocationID; set => _fdLocationID = value; }

        public Nullable<System.DateTime> fdWorkDate { get => _fdWorkDate; set => _fdWorkDate = value; }

        public Nullable<int> fdShift { get => _fdShift; set => _fdShift = value; }

        /// <summary>
        /// fdOperator and fdVinToken are stored as given, with no format, case or length check
        /// applied.
        /// </summary>
        public string fdOperator { get => _fdOperator; set => _fdOperator = value; }

        public string fdVinToken { get => _fdVinToken; set => _fdVinToken = value; }

        public string fdComments { get => _fdComments; set => _fdComments = value; }

        public Nullable<int> fdAreaID { get => _fdAreaID; set => _fdAreaID = value; }

        public Nullable<int> fdAreaSubID { get => _fdAreaSubID; set => _fdAreaSubID = value; }

        public Nullable<int> fdTypeID { get => _fdTypeID; set => _fdTypeID = value; }

        public Nullable<int> fdTypeSubID { get => _fdTypeSubID; set => _fdTypeSubID = value; }

        public Nullable<int> fdSeverityID { get => _fdSeverityID; set => _fdSeverityID = value; }

        public Nullable<int> fdSeveritySubID { get => _fdSeveritySubID; set => _fdSeveritySubID = value; }

        public Nullable<int> fdClaimID { get => _fdClaimID; set => _fdClaimID = value; }

        public Nullable<int> fdCauseID { get => _fdCauseID; set => _fdCauseID = value; }

        public Nullable<System.DateTime> fdProcessBeginDate { get => _fdProcessBeginDate; set => _fdProcessBeginDate = value; }

        public Nullable<System.DateTime> fdProcessEndDate { get => _fdProcessEndDate; set => _fdProcessEndDate = value; }

        public string fdErrorMsg { get => _fdErrorMsg; set => _fdErrorMsg = value; }

        public int fdRetryCount { get => _fdRetryCount; set => _fdRetryCount = value; }

        public System.DateTime fdCreateDate { get => _fdCreateDate; set => _fdCreateDate = value; }

        public Nullable<int> fdEventSourceID { get => _fdEventSourceID; set => _fdEventSourceID = value; }

        public int fdDQCReprocessCount { get => _fdDQCReprocessCount; set => _fdDQCReprocessCount = value; }
    }
}

/*
 * Defines a mutable report-row class in which each public property reads and writes one private
 * backing field, with no constructor, logic or validation between them.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.Entity
{
    using System.Diagnostics;

    /// <summary>
    /// Holds one report row per partner and location: a count and a percentage for each of five
    /// ranges, a count for a sixth, plus an overall total and total percentage. None of these
    /// figures is computed or checked here, and this class does not enforce that the ranges add up
    /// to Total.
    /// </summary>
    public class TMexTSTCTransmissionReport
    {
        /// <summary>
        /// PartnerID and LocationID are plain int, so an unset row reads 0 for each, and a real ID
        /// of 0 cannot be told apart from a missing one.
        /// </summary>
        public int PartnerID { get => _pARTNERID; set => _pARTNERID = value; }

        /// <summary>
        /// The name strings start as null, and nothing here trims, checks or fills them, so display
        /// code must handle null.
        /// </summary>
        public string PartnerName { get => _pARTNERNAME; set => _pARTNERNAME = value; }

        public int LocationID { get => _lOCATIONID; set => _lOCATIONID = value; }

        public string LocationName { get => _lOCATIONNAME; set => _lOCATIONNAME = value; }

        /// <summary>
        /// The range figures are decimal? rather than int, so a count may hold a fraction or be
        /// null. Lifted arithmetic carries null through: TotalRange1 = 5 plus TotalRange2 = null
        /// gives null, not 5.
        /// </summary>
        public decimal? TotalRange1 { get => _tOTALRANGE1; set => _tOTALRANGE1 = value; }

        /// <summary>
        /// The percentage scale is not fixed here, so a stored 0.25 and a stored 25 are both
        /// accepted exactly as given.
        /// </summary>
        public decimal? PercentageRange1 { get => _pERCENTAGERANGE1; set => _pERCENTAGERANGE1 = value; }

        public decimal? TotalRange2 { get => _tOTALRANGE2; set => _tOTALRANGE2 = value; }

        public decimal? PercentageRange2 { get => _pERCENTAGERANGE2; set => _pERCENTAGERANGE2 = value; }

        public decimal? TotalRange3 { get => _tOTALRANGE3; set => _tOTALRANGE3 = value; }

        public decimal? PercentageRange3 { get => _pERCENTAGERANGE3; set => _pERCENTAGERANGE3 = value; }

        public decimal? TotalRange4 { get => _tOTALRANGE4; set => _tOTALRANGE4 = value; }

        public decimal? PercentageRange4 { get => _pERCENTAGERANGE4; set => _pERCENTAGERANGE4 = value; }

        public decimal? TotalRange5 { get => _tOTALRANGE5; set => _tOTALRANGE5 = value; }

        public decimal? PercentageRange5 { get => _pERCENTAGERANGE5; set => _pERCENTAGERANGE5 = value; }

        public decimal? Total { get => _tOTAL; set => _tOTAL = value; }

        public decimal? TotalPercentage { get => _tOTALPERCENTAGE; set => _tOTALPERCENTAGE = value; }

        /// <summary>
        /// TotalRange6 is declared after the totals and has no matching percentage, so code that
        /// loops over ranges one to five must handle it on its own.
        /// </summary>
        public decimal? TotalRange6 { get => _tOTALRANGE6; set => _tOTALRANGE6 = value; }

        /// <summary>
        /// DebuggerBrowsable(Never) hides each backing field, so the debugger shows every value
        /// once, through its property.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private int _pARTNERID;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _pARTNERNAME;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private int _lOCATIONID;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string _lOCATIONNAME;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private decimal? _tOTALRANGE1;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private decimal? _pERCENTAGERANGE1;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private decimal? _tOTALRANGE2;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private decimal? _pERCENTAGERANGE2;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private decimal? _tOTALRANGE3;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private decimal? _pERCENTAGERANGE3;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private decimal? _tOTALRANGE4;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private decimal? _pERCENTAGERANGE4;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private decimal? _tOTALRANGE5;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private decimal? _pERCENTAGERANGE5;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private decimal? _tOTAL;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private decimal? _tOTALPERCENTAGE;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private decimal? _tOTALRANGE6;
    }
}

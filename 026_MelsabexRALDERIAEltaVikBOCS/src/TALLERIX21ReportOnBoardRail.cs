/*
 * Holds the on-board rail section of a TALLERIX21 report as settable properties with no behavior.
 * It covers origin, transport, chocks, securement, damage and vandalism, and TALLERIX21ReportID
 * links it to its report.
 */
using Melsabex.RALDERIA.EltaVik.EntityDataModel;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class TALLERIX21ReportOnBoardRail
    {
        public int ID { get; set; }
        /// <summary>
        /// Foreign key back to the owning TALLERIX21Report.
        /// </summary>
        public int TALLERIX21ReportID { get; set; }
        public string OriginPlant { get; set; }
        public string TransportMode { get; set; }
        /// <summary>
        /// An int with no unit given in the code; it holds 0 when unset.
        /// </summary>
        public int TransitTime { get; set; }
        public string IsSealsIntact { get; set; }
        public string KindofChocks{ get; set; }
        public string IsChockJump { get; set; }
        public string Securment { get; set; }
        public string TransmissionPosition { get; set; }
        public string UndercarriageDamage { get; set; }
        public string IsParkingBrake { get; set; }
        public string IsVandalism { get; set; }
        public string KindofVandalism { get; set; }
        public string Comments { get; set; } 
    }
}

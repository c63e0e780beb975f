/*
 * Holds the in-yard inspection section of a TALLERIX21 report as settable properties with no
 * behavior of its own; TALLERIX21ReportID links it to its report.
 */
using System;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class TALLERIX21ReportInYard
    {
        public int ID { get; set; }
        /// <summary>
        /// Foreign key back to the owning TALLERIX21Report.
        /// </summary>
        public int TALLERIX21ReportID { get; set; }
        public string BayNumber { get; set; }
        public string WeatherCondition { get; set; }
        public int InYardDays { get; set; }
        /// <summary>
        /// The Is-prefixed answers are strings, not bool, so their values are stored and passed as
        /// text.
        /// </summary>
        public string IsProperlyBayed { get; set; }
        public string IsTiresOnLine { get; set; }
        public string IsParkingBrake { get; set; }
        public string IsBayTag { get; set; }
        public int SideToSideSpace { get; set; }
        public int EndToEndSpace { get; set; }
        public string IsDamageEvidence { get; set; }
        public string IsRepNotified { get; set; }
        public string RepName { get; set; }
        /// <summary>
        /// Nullable, unlike the int fields, which hold 0 when unset.
        /// </summary>
        public DateTime? RepNotificationDate { get; set; }
        public string IsDebrisMatch { get; set; }
        public string Comments { get; set; } 

    }
}

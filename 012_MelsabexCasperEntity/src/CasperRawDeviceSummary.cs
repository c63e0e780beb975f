/*
 * Holds a flat record of scanner-profile, location, event-type, device and timing values in
 * settable properties with no logic; every int and DateTime property is nullable, so an unset
 * value reads as null rather than 0 or DateTime.MinValue.
 */
using System;

namespace Melsabex.Casper.Entity
{
    public class CasperRawDeviceSummary
    {
        #region Properties

        public int? ScannerProfileID { get; set; }

        public string ScannerProfileCode { get; set; }

        public string ScannerProfileDescription { get; set; }

        public int? LocationID { get; set; }

        public int? EventTypeID { get; set; }

        public string EventTypeDescription { get; set; }

        public string EventTypeCode { get; set; }

        public string LocationName { get; set; }

        public string DeviceID { get; set; }

        public string DeviceName { get; set; }

        public string AppVersion { get; set; }

        public string Operator { get; set; }

        public string IP4 { get; set; }

        /// <summary>
        /// A null count stays distinct from a count of zero.
        /// </summary>
        public int? RecordCount { get; set; }

        public DateTime? EventDate { get; set; }

        public DateTime? CreateDate { get; set; }

        #endregion
    }
}

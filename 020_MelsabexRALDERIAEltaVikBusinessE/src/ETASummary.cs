/*
 * Carries one vehicle's ETA summary as a flat set of auto-properties with no logic, so callers
 * fill and read it directly. Its five DateTime properties are non-nullable, so an unset date reads
 * as DateTime.MinValue rather than null.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    public class ETASummary
    {
        public int VehicleID { get; set; }
        public string VIN { get; set; }
        public string Status { get; set; }
        public string ModelCode { get; set; }
        public string Year { get; set; }
        public string Series { get; set; }
        public string Origin { get; set; }
        public string Destination { get; set; }
        public DateTime DepartureDate { get; set; }
        public string ShipToDealerCode { get; set; }
        public string ShipTODealerName { get; set; }
        public string SoldTODealer { get; set; }
        /// <summary>
        /// InitialETA, DynamicETA and ATA are three separate values, and nothing here derives one
        /// from another.
        /// </summary>
        public DateTime InitialETA { get; set; }
        public DateTime DynamicETA { get; set; }
        public DateTime ATA { get; set; }
        public string CurrentLocation { get; set; }
        public string StatusIndicator { get; set; }
        public string VINModelName { get; set; }
        public string VINModelCode { get; set; }
        public string DealerNotes { get; set; }
    }
}

/*
 * Holds one leg of a vehicle's journey as plain auto-properties with no behavior. Its date fields
 * are non-nullable DateTime, so an unset one reads as DateTime.MinValue.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    public class ETASummaryVehicleLeg
    {
        public int VehicleLegID { get; set; }
        public DateTime ATA { get; set; }
        public DateTime InitialETA { get; set; }
        public DateTime DynamicETA { get; set; }
        public DateTime InitialETD { get; set; }
        public DateTime ETD { get; set; }
        public string Origin { get; set; }
        public string Destination { get; set; }
        public int TransportationModeID { get; set; }
        /// <summary>
        /// The dwell and transit day counts are decimal, so fractional days keep their exact value.
        /// </summary>
        public decimal ActOriginDwell { get; set; }
        public decimal EstimatedTransitDays { get; set; }
        public decimal EstOriginDwellDays { get; set; }
        public DateTime ATD { get; set; }
        public string ShipToDealerCode { get; set; }
        public int LegNumber { get; set; }
        public int LoadVehicleID { get; set; }
        public decimal ActualTransitDays { get; set; }
    }
}

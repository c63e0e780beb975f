/*
 * Carries inbound vehicle details as plain auto-properties with no logic. ATD, ETA and ATA are
 * nullable DateTime, so a missing date is null rather than DateTime.MinValue, while VehicleID is a
 * plain int that reads 0 when unset.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    public class InboundVehicleDetails
    {
        public string VIN { get; set; }
        public string VINModelName { get; set; }
        public string Origin { get; set; }
        public string Destination { get; set; }
        public DateTime? ATD { get; set; }
        public DateTime? ETA { get; set; }
        public string StatusComments { get; set; }
        public string ShipToDealerCode { get; set; }
        public string ShipTODealerName { get; set; }
        public string SoldToDealer { get; set; }
        public DateTime? ATA { get; set; }
        public int VehicleID { get; set; }
        public string Status { get; set; }
    }
}

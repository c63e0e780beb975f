/*
 * Describes a vehicle's vessel voyage cross-reference: vessel and voyage labels, booking number,
 * sailing and departure dates, and location and destination location IDs.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class dbo_spVehicleVesselVoyageXRefSelectByVehicleID_Result
    {
        public int fdVehicleVesselVoyageXrefID { get; set; }
        public string fdVessel { get; set; }
        public string fdVoyage { get; set; }
        public int fdVehicleID { get; set; }
        public int fdVehicleEventID { get; set; }
        public string fdBookingNumber { get; set; }
        /// <summary>
        /// The estimated sailing date may be null, but fdYardDepartureDate below cannot be.
        /// </summary>
        public Nullable<System.DateTime> fdEstimatedSailingDate { get; set; }
        public System.DateTime fdYardDepartureDate { get; set; }
        public int fdLocationID { get; set; }
        public string fdVesselCode { get; set; }
        public int fdVesselVoyageID { get; set; }
        public Nullable<int> fdDestLocationID { get; set; }
    }
}

/*
 * Holds a vessel voyage's IDs, voyage label, location, booking number, and optional scheduled
 * arrival and departure dates.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class dbo_spVesselVoyageSelectTransitEDIUnsent_Result
    {
        public int fdVesselVoyageID { get; set; }
        public int fdVesselID { get; set; }
        public string fdVoyage { get; set; }
        public int fdLocationID { get; set; }
        /// <summary>
        /// Both schedule dates are nullable and read null when not set.
        /// </summary>
        public Nullable<System.DateTime> fdScheduledArrivalDate { get; set; }
        public Nullable<System.DateTime> fdScheduledDepartureDate { get; set; }
        public string fdBookingNumber { get; set; }
    }
}

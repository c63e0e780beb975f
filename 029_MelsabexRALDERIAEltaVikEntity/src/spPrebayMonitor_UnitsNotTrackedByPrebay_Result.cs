/*
 * Holds one vehicle entry as settable properties: id, VIN, zone, bay location, start date, comment
 * and vehicle location id.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spPrebayMonitor_UnitsNotTrackedByPrebay_Result
    {
        public int fdVehicleID { get; set; }
        public string fdWholeVIN { get; set; }
        public string fdParkZone { get; set; }
        public string fdBayLocation { get; set; }
        /// <summary>
        /// fdBeginDate here is non-nullable, so an unset value is DateTime.MinValue rather than
        /// null.
        /// </summary>
        public System.DateTime fdBeginDate { get; set; }
        public string fdComment { get; set; }
        public int fdVehicleLocationID { get; set; }
    }
}

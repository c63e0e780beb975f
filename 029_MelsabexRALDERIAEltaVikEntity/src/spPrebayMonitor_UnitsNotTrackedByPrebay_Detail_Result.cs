/*
 * Holds one vehicle's id and VIN with its row, bay and park zone as names and ids; every id is a
 * non-nullable int that reads 0 if unset.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    public partial class spPrebayMonitor_UnitsNotTrackedByPrebay_Detail_Result
    {
        public int fdVehicleID { get; set; }
        public string fdWholeVIN { get; set; }
        public string fdRow { get; set; }
        public int fdParkZoneRowID { get; set; }
        public string fdBay { get; set; }
        public int fdParkZoneRowBayID { get; set; }
        public string fdParkZone { get; set; }
    }
}

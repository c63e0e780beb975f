/*
 * Data contract for a park zone with row and bay counts. Only ParkZoneID and
 * ParkZoneWithDescription carry [DataMember], so DataContractSerializer drops every other
 * property, and after deserialization those are left at 0 or null.
 */
using System.Runtime.Serialization;

namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    [DataContract]
    public class ParkZone
    {
        [DataMember]
        public int ParkZoneID { get; set; }
        [DataMember]
        public string ParkZoneWithDescription { get; set; }
        public int LocationID { get; set; }
        public string ParkZoneName { get; set; }
        public string Description { get; set; }
        public int ZoneID { get; set; }
        public string ZoneName { get; set; }
        public int ParkZoneRowCount { get; set; }
        public int ParkZoneRowActiveCount { get; set; }
        public int ParkZoneRowBayActiveCount { get; set; }
        public int ParkZoneRowBayCapacityCount { get; set; }
        public int ParkZoneRowBayFullCount { get; set; }
    }
}

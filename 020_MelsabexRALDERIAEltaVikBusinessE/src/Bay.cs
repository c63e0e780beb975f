/*
 * Plain data contract for one bay in a park zone row, carrying its identifiers, active and blocked
 * flags, status, the vehicle held and rule group text. Every property is a [DataMember], so
 * DataContractSerializer writes and reads all of them, and nothing here computes or checks values.
 */
using System.Runtime.Serialization;


namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    [DataContract]
    public class Bay
    {
        [DataMember]
        public int ParkZoneRowBayID { get; set; }
        [DataMember]
        public int VehicleLocationID { get; set; }
        [DataMember]
        public string Name { get; set; }
        [DataMember]
        public int Order { get; set; }
        [DataMember]
        public bool Active { get; set; }
        [DataMember]
        public bool Blocked { get; set; }
        [DataMember]
        public int ParkZoneRowID { get; set; }
        [DataMember]
        public string LotGroupName { get; set; }
        [DataMember]
        public string Row { get; set; }
        /// <summary>
        /// Begin and end dates travel as strings, so no date parsing or validation happens here,
        /// and callers must agree on the text format.
        /// </summary>
        [DataMember]
        public string BeginDate { get; set; }
        [DataMember]
        public string EndDate { get; set; }
        [DataMember]
        public int ParkZoneRowBayStatusID { get; set; }
        [DataMember]
        public string ParkZoneRowBayStatusDescription { get; set; }
        [DataMember]
        public string VIN { get; set; }
        [DataMember]
        public string VINRouteCode { get; set; }
        [DataMember]
        public string ZoneName { get; set; }
        [DataMember]
        public string RowTypeDescription { get; set; }
        [DataMember]
        public int Priority { get; set; }
        [DataMember]
        public string InRuleGroups { get; set; }
    }
}

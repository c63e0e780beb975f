/*
 * Data contract for a rule group at a carrier and location, with counts of its rules and of the
 * bays they cover. All properties are [DataMember], and values are stored without checks.
 */
using System.Runtime.Serialization;

namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    [DataContract]
    public class RuleGroup
    {
        [DataMember]
        public int CarrierID { get; set; }
        [DataMember]
        public int LocationID { get; set; }
        [DataMember]
        public string Name { get; set; }
        [DataMember]
        public int RuleGroupID { get; set; }
        [DataMember]
        public string Description { get; set; }
        /// <summary>
        /// RuleActiveCount is a separate field and is not computed from RuleTotalCount.
        /// </summary>
        [DataMember]
        public int RuleTotalCount { get; set; }
        [DataMember]
        public int RuleActiveCount { get; set; }
        [DataMember]
        public int ParkZoneRowBayTotalCount { get; set; }
        [DataMember]
        public int ParkZoneRowBayCapacity { get; set; }
        [DataMember]
        public int ParkZoneRowBayFullCount { get; set; }
    }
}

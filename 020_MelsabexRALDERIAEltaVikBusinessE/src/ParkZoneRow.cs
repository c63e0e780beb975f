/*
 * Data contract for one row of bays within a park zone, with its type, capacity, fill count, rule
 * group membership and rule float flags. All properties are [DataMember], so the whole object
 * serializes. Values are stored as given, with no checks between NumberOfBays, Capacity and
 * FullCount.
 */
using System;
using System.Runtime.Serialization;

namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    [DataContract]
    public class ParkZoneRow
    {
        [DataMember]
        public string Row { get; set; }
        [DataMember]
        public int Order { get; set; }
        [DataMember]
        public bool Active { get; set; }
        [DataMember]
        public int NumberOfBays { get; set; }
        [DataMember]
        public int RowTypeID { get; set; }
        /// <summary>
        /// Nullable, so null means no value was set, which stays distinct from 0 when serialized.
        /// </summary>
        [DataMember]
        public int? ParkZoneID { get; set; }
        [DataMember]
        public int? LoadID { get; set; }
        [DataMember]
        public int ParkZoneRowID { get; set; }
        [DataMember]
        public string LotGroupName { get; set; }
        [DataMember]
        public int Capacity { get; set; }
        [DataMember]
        public string InPrebayRuleGroups { get; set; }
        [DataMember]
        public int FullCount { get; set; }
        [DataMember]
        public string RowTypeDescription { get; set; }
        [DataMember]
        public DateTime CreateDate { get; set; }
        [DataMember]
        public string ZoneName { get; set; }
        [DataMember]
        public string InRuleGroups { get; set; }
        /// <summary>
        /// This count is kept apart from the InRuleGroups text and is not derived from it here.
        /// </summary>
        [DataMember]
        public int InRuleGroupsCount { get; set; }
        [DataMember]
        public int CurrentRuleRefPriority { get; set; }
        [DataMember]
        public bool AllowRuleFloat { get; set; }
        [DataMember]
        public bool AllowMixedRuleFloat { get; set; }
    }
}

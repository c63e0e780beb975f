/*
 * Flattened data contract that holds one rule's fields together with its rule group's fields and
 * totals, so a single object carries both. It repeats Rule's members except Name and adds group
 * identity (CarrierID, LocationID, GroupName, Description) and group-level counts. All properties
 * are [DataMember], and the class only stores the values its producer supplies.
 */
using System;
using System.Runtime.Serialization;

namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    [DataContract]
    public class GroupedRule
    {
        [DataMember]
        public string DealerCode { get; set; }
        [DataMember]
        public int RuleGroupID { get; set; }
        [DataMember]
        public bool Active { get; set; }
        [DataMember]
        public int Priority { get; set; }
        [DataMember]
        public string ProductionStatus { get; set; }
        [DataMember]
        public string VINMask { get; set; }
        [DataMember]
        public string RouteCode { get; set; }
        [DataMember]
        public string WildCard { get; set; }
        [DataMember]
        public int RuleID { get; set; }
        /// <summary>
        /// Bay counts are plain integers set by whoever fills the object, and nothing here ties
        /// Total to Active, Blocked, Full or Empty.
        /// </summary>
        [DataMember]
        public int ParkZoneRowBayTotalCount { get; set; }
        [DataMember]
        public int ParkZoneRowBayActiveCount { get; set; }
        [DataMember]
        public int ParkZoneRowBayBlockedCount { get; set; }
        [DataMember]
        public int ParkZoneRowBayFullCount { get; set; }
        [DataMember]
        public int ParkZoneRowBayEmptyCount { get; set; }
        [DataMember]
        public int ParkZoneRowBayCapacity { get; set; }
        [DataMember]
        public DateTime CreateDate { get; set; }
        [DataMember]
        public int CarrierID { get; set; }
        [DataMember]
        public string SCAC { get; set; }
        [DataMember]
        public int LocationID { get; set; }
        [DataMember]
        public string GroupName { get; set; }
        [DataMember]
        public string Description { get; set; }
        /// <summary>
        /// Group-level totals sit beside the rule-level counts as independent fields, so the two
        /// sets are not derived from each other here.
        /// </summary>
        [DataMember]
        public int GroupActiveRuleCount { get; set; }
        [DataMember]
        public int GroupBaysCount { get; set; } 
        [DataMember]
        public int GroupCapacity { get; set; }
        [DataMember]
        public int GroupFull { get; set; } 

    }
}

/*
 * Data contract for a single rule in a rule group. It holds matching criteria such as dealer code,
 * production status, VIN mask, route code and wildcard, plus priority, an active flag and bay
 * counts. Every property is a [DataMember], and the class holds values only without applying any
 * matching itself.
 */
using System;
using System.Runtime.Serialization;
using System.Data;

namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    [DataContract]
    public class Rule
    {
        [DataMember]
        public string DealerCode { get; set; }
        [DataMember]
        public string Name { get; set; }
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
        /// Bay counts are stored as given, and the class does not require Active, Blocked, Full and
        /// Empty to sum to Total.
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
        public DateTime CreateDate { get; set; }

    }
}

/*
 * Holds one route code definition as auto-properties, with no logic. Most audit and ownership
 * fields are nullable, so "not set" stays distinct from 0 or false. ID and MarketID default to 0.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    public class CdMRouteCodeDefinition
    {
        public int ID { get; set; }
        public string RouteCode { get; set; }
        public string RouteKing { get; set; }
        public string Description { get; set; }
        public string OriginPortName { get; set; }
        public string DestinationPortName { get; set; }
        public int MarketID { get; set; }
        public string DestinationCountryCode { get; set; }
        public string CDMTransportationType { get; set; }
        public string OriginPortCodeHaulawayNumber { get; set; }
        public string OriginPortCode { get; set; }
        public string DestinationRegionName { get; set; }
        public int? ManufacturerID { get; set; }
        public int? CreatedUserID { get; set; }
        public DateTime? CreateDate { get; set; }
        public DateTime? EndEffectiveDate { get; set; }
        public int? EndEffectiveUserID { get; set; }
        /// <summary>
        /// Nullable, so it has three states: true, false and null, where null means never set.
        /// </summary>
        public bool? Active { get; set; }
        public string CreatedByUserName { get; set; }
        public string DisabledUserName { get; set; }
        public int? OriginCarrierID { get; set; }
    }
}

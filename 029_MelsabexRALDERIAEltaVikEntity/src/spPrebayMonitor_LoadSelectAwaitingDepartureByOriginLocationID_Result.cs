/*
 * Holds one load row as plain settable properties: carrier, customer, transport names and mode,
 * driver, comments, four free custom strings, trailer, cost, equipment and row. Value-type members
 * default to 0, false or DateTime.MinValue when unset. The Nullable members read null, so callers
 * must tell the two apart.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spPrebayMonitor_LoadSelectAwaitingDepartureByOriginLocationID_Result
    {
        public int fdLoadID { get; set; }
        /// <summary>
        /// fdCarrierID and fdCustomerID are nullable, so a load without them reads null, whereas
        /// fdTransportationModeID always has a value and reads 0 if never set.
        /// </summary>
        public Nullable<int> fdCarrierID { get; set; }
        public string fdCarrierName { get; set; }
        public string fdSCAC { get; set; }
        public Nullable<int> fdCustomerID { get; set; }
        public string fdBillofLading { get; set; }
        /// <summary>
        /// fdDummy is a plain bool, so an unset instance reads false.
        /// </summary>
        public bool fdDummy { get; set; }
        public string fdTransportationName1 { get; set; }
        public string fdTransportationName2 { get; set; }
        public int fdTransportationModeID { get; set; }
        public string fdLoadDriver { get; set; }
        public string fdComments { get; set; }
        public string fdCustom1 { get; set; }
        public string fdCustom2 { get; set; }
        public string fdCustom3 { get; set; }
        public string fdCustom4 { get; set; }
        public System.DateTime fdCreateDate { get; set; }
        public string fdTrailerNumber { get; set; }
        /// <summary>
        /// fdCost is a nullable decimal, so an absent cost is null rather than 0; summing costs
        /// needs a null check or GetValueOrDefault.
        /// </summary>
        public Nullable<decimal> fdCost { get; set; }
        public Nullable<int> fdEquipmentID { get; set; }
        /// <summary>
        /// fdParkZoneRowID is a nullable id kept alongside the fdRow string, and neither is filled
        /// from the other.
        /// </summary>
        public Nullable<int> fdParkZoneRowID { get; set; }
        public string fdRow { get; set; }
        public string fdInvoiceException { get; set; }
        public string fdModeIdentifier { get; set; }
        public string fdTransportationMode { get; set; }
    }
}

/*
 * Holds one vehicle-on-rake row as settable properties: rake and load ids, locations, departure,
 * wagon and deck position, VIN, make and model, dealer, invoice, weight, remarks and driver.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spRPTRakeInTransitDataDump_Result
    {
        /// <summary>
        /// fdLoadIDForRailLoad is a non-nullable int, while fdLoadID further down is nullable. The
        /// two are independent, and only the latter can be null.
        /// </summary>
        public int fdLoadIDForRailLoad { get; set; }
        public string fdOriginLocationName { get; set; }
        public string fdRakeNumber { get; set; }
        public string fdDestinationLocationName { get; set; }
        public Nullable<System.DateTime> fdDepartureDate { get; set; }
        /// <summary>
        /// fdWagonLoadingPosition is a plain int that reads 0 when unset, while the wagon and deck
        /// letters are strings that may be null.
        /// </summary>
        public int fdWagonLoadingPosition { get; set; }
        public string fdWagon { get; set; }
        public string fdReservedDeckLetter { get; set; }
        public string fdDeckUnitPosition { get; set; }
        public string fdWholeVIN { get; set; }
        public Nullable<int> fdLoadID { get; set; }
        public string fdManufacturerName { get; set; }
        public string fdModelCode { get; set; }
        public string fdVINModelName { get; set; }
        public string fdDealerCode { get; set; }
        public string fdDealerName { get; set; }
        public string fdDealerCity { get; set; }
        public string fdInvoiceNumber { get; set; }
        /// <summary>
        /// Weight is split into a nullable value, a nullable unit id and a unit code string, and
        /// nothing converts between units.
        /// </summary>
        public Nullable<int> fdWeightValue { get; set; }
        public Nullable<int> fdWeightUnitID { get; set; }
        public string fdWeightUnitCode { get; set; }
        public string fdAllCheckCallRemarks { get; set; }
        public string fdDriver { get; set; }
    }
}

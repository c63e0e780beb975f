/*
 * Dealer-manufacturer row with location and manufacturer IDs, dealer code, creation time, market,
 * region and selling code.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class dbo_spDealerLocationSelectByLocationIDManufacturerID_Result
    {
        public int fdDealerManufacturerID { get; set; }
        /// <summary>
        /// Spelled with a lower-case l, unlike fdLocationID elsewhere.
        /// </summary>
        public int fdlocationID { get; set; }
        public int fdManufacturerID { get; set; }
        public string fdDealerCode { get; set; }
        public System.DateTime fdCreateDate { get; set; }
        public string fdMarket { get; set; }
        public string fdRegion { get; set; }
        public string fdSellingCode { get; set; }
    }
}

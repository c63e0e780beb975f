namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    /// <summary>
    /// BusinessEntity to hold DealerLocation related data
    /// </summary>
    public class DealerLocation
    {
        #region Properties
        /// <summary>
        /// Identifier for the customer location
        /// </summary>
        public int LocationID { get; set; }
        /// <summary>
        /// Identifier for the manufacturer
        /// </summary>
        public int ManufacturerID { get; set; }
        /// <summary>
        /// Dealer code that applies to the customer location
        /// </summary>
        public string DealerCode { get; set; }

        #endregion
    }
}

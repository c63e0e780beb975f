namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    /// <summary>
    /// Customer currency business entity
    /// </summary>
    public class CustomerCurrency
    {
        #region Fields
        /// <summary>
        /// Holds a default of 0 until set; there is no check that it matches an existing customer.
        /// </summary>
        private int m_intCustomerID;
        private int m_intCurrencyID;
        private string m_strCountry;
        private string m_strPluralDescription;
        private string m_strCode;
        private string m_strSymbol;
        /// <summary>
        /// Nullable, so a record can be active, inactive or unknown.
        /// </summary>
        private bool? m_blnActive;
        #endregion
        #region Properites
        /// <summary>
        /// Gets or sets the Customer Identifier
        /// </summary>
        public int CustomerID
        {
            get { return m_intCustomerID; }
            set { m_intCustomerID = value; }
        }

        /// <summary>
        /// Gets or sets the Currency Identifer
        /// </summary>
        public int CurrencyID
        {
            get { return m_intCurrencyID; }
            set { m_intCurrencyID = value; }
        }

        /// <summary>
        /// Gets or sets the Country
        /// </summary>
        public string Country
        {
            get { return m_strCountry; }
            set { m_strCountry = value; }
        }

        /// <summary>
        /// Gets or sets the Plural Description of the currency
        /// </summary>
        public string PluralDescription
        {
            get { return m_strPluralDescription; }
            set { m_strPluralDescription = value; }
        }

        /// <summary>
        /// Gets or sets the Code for the currency
        /// </summary>
        public string Code
        {
            get { return m_strCode; }
            set { m_strCode = value; }
        }

        /// <summary>
        /// Gets or sets the Symbol for the currency
        /// </summary>
        public string Symbol
        {
            get { return m_strSymbol; }
            set { m_strSymbol = value; }
        }

        /// <summary>
        /// Gets or sets the value that indicates the customer currency record is active
        /// </summary>
        public bool? Active
        {
            get { return m_blnActive; }
            set { m_blnActive = value; }
        }
        #endregion
    }
}

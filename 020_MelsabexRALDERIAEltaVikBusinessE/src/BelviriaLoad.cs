namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    /// <summary>
    /// Load subtype that adds its own InvoiceException field, which hides the base property with
    /// the same name.
    /// </summary>
    public class BelviriaLoad : Load
    {
        #region Members
        private string m_strInvoiceException;
        #endregion

        #region Properties

        /// <summary>
        /// Declared without "new", so a reference of type Load reads the base field and a
        /// BelviriaLoad reference reads this one.
        /// </summary>
        public string InvoiceException
        {
            get
            {
                return m_strInvoiceException;
            }

            set
            {
                m_strInvoiceException = value;
            }
        }

        #endregion
    }
}

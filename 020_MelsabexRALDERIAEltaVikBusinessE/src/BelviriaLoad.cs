namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    /// <summary>
    /// Load subtype that keeps InvoiceException in its own field, overriding the base property with
    /// the same name.
    /// </summary>
    public class BelviriaLoad : Load
    {
        #region Members
        private string m_strInvoiceException;
        #endregion

        #region Properties

        /// <summary>
        /// Overrides the base property, so a Load reference and a BelviriaLoad reference read and
        /// write the same field.
        /// </summary>
        public override string InvoiceException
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

namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    /// <summary>
    /// One customer's view of a location: its codes, SPLC and ramp code, plus flags that drive
    /// automatic yard-arrive and clear-customs handling.
    /// </summary>
    public class CustomerLocation
    {
        #region Members
        private int m_intCustomerID;
        private int m_intLocationID;
        private string m_strCustomerLocationCode;
        private string m_strCustomerSPLC;
        private string m_strCustomerLocationCode2;
        private string m_strRampCode;
        private bool m_blnAutoYardArrive;
        private bool m_blnClearCustoms;
        private string m_strClearCustomsType;
        #endregion

        #region Properties
        /// <summary>
        /// Customer to which this record refers
        /// </summary>
        public int CustomerID
        {

            get
            {
                return m_intCustomerID;
            }

            set
            {
                m_intCustomerID = value;
            }
        }


        /// <summary>
        /// Location to which this record refers
        /// </summary>
        public int LocationID
        {
            get
            {
                return m_intLocationID;
            }

            set
            {
                m_intLocationID = value;
            }
        }

        /// <summary>
        /// Custom "short name" or code for the location as defined by the customer i.e.
        /// the customer's code for the plant
        /// </summary>
        public string CustomerLocationCode
        {
            get
            {
                return m_strCustomerLocationCode;
            }

            set
            {
                m_strCustomerLocationCode = value;
            }
        }

        /// <summary>
        /// Custom "long SPLC name" as defined by the customer i.e.
        /// the customer's SPLC for the plant
        /// </summary>
        public string CustomerSPLC
        {
            get
            {
                return m_strCustomerSPLC;
            }

            set
            {
                m_strCustomerSPLC = value;
            }
        }

        /// <summary>
        /// Custom second code for the location as defined by the customer i.e.
        /// the customer's code 2 for the plant
        /// </summary>
        public string CustomerLocationCode2
        {
            get
            {
                return m_strCustomerLocationCode2;
            }

            set
            {
                m_strCustomerLocationCode2 = value;
            }
        }

        /// <summary>
        /// Ramp code for the location as defined by the customer
        /// </summary>
        public string RampCode
        {
            get
            {
                return m_strRampCode;
            }

            set
            {
                m_strRampCode = value;
            }
        }

        /// <summary>
        /// Flag to indicate if the you want to call a Yard Arrive automatically after a load event occurs where the next event is regoinal
        /// </summary>
        public bool AutoYardArrive
        {
            // Read together with ClearCustoms and ClearCustomsType when a load event's next event
            // is regional.
            get
            {
                return m_blnAutoYardArrive;
            }

            set
            {
                m_blnAutoYardArrive = value;
            }
        }

        /// <summary>
        /// Flag to indicate if the you want Melsabex to submit Clear Customs when the manager does a load event where the next event is regoinal
        /// </summary>
        public bool ClearCustoms
        {
            get
            {
                return m_blnClearCustoms;
            }

            set
            {
                m_blnClearCustoms = value;
            }
        }

        /// <summary>
        /// Which type of Clear Customs messages you want to send to the customer
        /// </summary>
        public string ClearCustomsType
        {
            // Only meaningful when ClearCustoms is true; nothing here enforces that pairing.
            get
            {
                return m_strClearCustomsType;
            }

            set
            {
                m_strClearCustomsType = value;
            }
        }

        /// <summary>
        /// When true, departure location checks are skipped for this customer location.
        /// </summary>
        public bool ExcludeDepartureLocationValidation { get; set; }
        #endregion

        #region Properties
        /// <summary>
        /// Unique id for the CustomerLocation table record
        /// </summary>
        public int CustomerLocationID { get; set; }
        /// <summary>
        /// Customer's plant code for this location.
        /// </summary>
        public string PlantCode { get; set; }
        /// <summary>
        /// Used for customer location code data overridding
        /// </summary>
        public string CustomerLocationCodeOverride { get; set; }
        /// <summary>
        /// Used for customer SPLCCode data overridding
        /// </summary>
        public string CustomerSPLCOverride { get; set; }
        /// <summary>
        /// Used for customer ramp code data overridding
        /// </summary>
        public string CustomerRampCodeOverride { get; set; }
        #endregion
    }
}

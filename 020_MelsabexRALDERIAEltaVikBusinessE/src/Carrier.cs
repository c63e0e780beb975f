/*
 * Holds a carrier's identity and mailing address as plain get/set values, with no validation or
 * logic. Load keeps its own CarrierID, CarrierName and CarrierSCAC fields rather than a reference
 * to this class. A Load built from a Carrier therefore does not follow later edits to that
 * Carrier.
 */
namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    public class Carrier
    {
        #region Members
        /// <summary>
        /// Unlike Customer.CustomerID and Load.LoadID, this key has a public setter, so any code
        /// can reassign it. It stays 0 until set.
        /// </summary>
        private int m_intCarrierID;
        private string m_strCarrierName;
        private string m_strDescription;
        /// <summary>
        /// Load.CarrierSCAC describes this value as a four-letter alpha code, but nothing here
        /// checks its length or characters.
        /// </summary>
        private string m_strSCAC;
        private string m_strAddress;
        private string m_strCity;
        private string m_strState;
        private string m_strZip;
        private string m_strCountry;
        #endregion
        #region Properties

        public int CarrierID
        {
            get
            {
                return m_intCarrierID;
            }

            set
            {
                m_intCarrierID = value;
            }
        }

        public string CarrierName
        {
            get
            {
                return m_strCarrierName;
            }

            set
            {
                m_strCarrierName = value;
            }
        }

        public string Description
        {
            get
            {
                return m_strDescription;
            }

            set
            {
                m_strDescription = value;
            }
        }

        public string SCAC
        {
            get
            {
                return m_strSCAC;
            }

            set
            {
                m_strSCAC = value;
            }
        }

        public string Address
        {
            get
            {
                return m_strAddress;
            }

            set
            {
                m_strAddress = value;
            }
        }

        public string City
        {
            get
            {
                return m_strCity;
            }

            set
            {
                m_strCity = value;
            }
        }

        public string State
        {
            get
            {
                return m_strState;
            }

            set
            {
                m_strState = value;
            }
        }

        /// <summary>
        /// The property is spelled ZIP, while its backing field is m_strZip. Any string, including
        /// null or empty, is stored as given.
        /// </summary>
        public string ZIP
        {
            get
            {
                return m_strZip;
            }

            set
            {
                m_strZip = value;
            }
        }

        public string Country
        {
            get
            {
                return m_strCountry;
            }

            set
            {
                m_strCountry = value;
            }
        }
        #endregion
    }
}

/*
 * Holds a customer's name, codes, active flag and privilege id. CustomerID has no setter: it is
 * written only through setCustomerID or by a subclass, through the protected field.
 */
namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    public class Customer
    {
        /// <summary>
        /// Protected, unlike the other fields, so subclasses can assign the key without calling
        /// setCustomerID. It is 0 on a new instance.
        /// </summary>
        protected int m_intCustomerID;
        private string m_strCustomerName;
        private string m_strDescription;
        private bool m_blnActive;
        private int m_intPrivilegeID;
        private string m_strAcuityCustomerNumber;       
        private string m_strCustomerCode;

        /// <summary>
        /// Read-only here. Load.CustomerID, by contrast, is a separate int with a public setter, so
        /// the two are not linked.
        /// </summary>
        public int CustomerID
        {
            get
            {
                return m_intCustomerID;
            }
        }

        public string CustomerName
        {
            get
            {
                return m_strCustomerName;
            }

            set
            {
                m_strCustomerName = value;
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

        public bool Active
        {
            get
            {
                return m_blnActive;
            }

            set
            {
                m_blnActive = value;
            }
        }

        public int PrivilegeID
        {
            get
            {
                return m_intPrivilegeID;
            }

            set
            {
                m_intPrivilegeID = value;
            }
        }

        /// <summary>
        /// The getter reads through this., but it reads the same field the setter writes.
        /// </summary>
        public string AcuityCustomerNumber
        {
            get
            {
                return this.m_strAcuityCustomerNumber;
            }

            set
            {
                m_strAcuityCustomerNumber = value;
            }
        }

        public string CustomerCode
        {
            get { return m_strCustomerCode; }
            set { m_strCustomerCode = value; }
        }


        /// <summary>
        /// The only public way to assign the key. Nothing checks the value, so 0, negative or
        /// repeated ids are stored as given.
        /// </summary>
        public void setCustomerID(int intCustomerID)
        {
            m_intCustomerID = intCustomerID;
        }
    }
}

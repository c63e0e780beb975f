/*
 * Loads a customer location entity through the data-access location class by one of three keys:
 * customer and location IDs, location code and customer, or SPLC and customer. Each constructor
 * stores its key on the entity and then lets the data layer fill that same entity.
 */
namespace Melsabex.RALDERIA.EltaVik.BO
{
    using Melsabex.RALDERIA.EltaVik.BusinessEntity;

    public class CustomerLocation
    {
        private Melsabex.RALDERIA.EltaVik.BusinessEntity.CustomerLocation m_objCustomerLocation;

        public Melsabex.RALDERIA.EltaVik.BusinessEntity.CustomerLocation Properties
        {
            get
            {
                return this.m_objCustomerLocation;
            }
            
            set
            {
                this.m_objCustomerLocation = value;
            }
        }

        public CustomerLocation()
        {
            this.m_objCustomerLocation = new Melsabex.RALDERIA.EltaVik.BusinessEntity.CustomerLocation();
        }

        public CustomerLocation(int intCustomerID, int intLocationID)
            : this()
        {
            this.Properties.LocationID = intLocationID;
            this.Properties.CustomerID = intCustomerID;

            this.setProperties();
        }

        /// <summary>
        /// The code and SPLC constructors differ only in parameter order (string first here, int
        /// first below), so swapping the arguments picks the other lookup.
        /// </summary>
        public CustomerLocation(string strLocationCode, int intCustomerID)
            : this()
        {
            this.Properties.CustomerLocationCode = strLocationCode;
            DA.CustomerLocation objDA = new DA.CustomerLocation();
            objDA.getObjectProperties(m_objCustomerLocation, intCustomerID, strLocationCode);
        }

        public CustomerLocation(int intCustomerID, string strLocationSPLC)
            : this()
        {
            this.Properties.CustomerSPLC = strLocationSPLC;
            DA.CustomerLocation objDA = new DA.CustomerLocation();
            objDA.getObjectProperties(m_objCustomerLocation, strLocationSPLC, intCustomerID);
        }

        /// <summary>
        /// Reads the customer and location IDs from Properties, so the constructor must set them
        /// before calling this.
        /// </summary>
        private void setProperties()
        {
            new Melsabex.RALDERIA.EltaVik.DA.CustomerLocation().getObjectProperties(this.Properties.CustomerID, this.Properties.LocationID, this.m_objCustomerLocation);
        }
    }
}

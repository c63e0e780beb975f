/*
 * Loads a Garvatix load record and its vehicles into a Load subclass, found either by load ID or
 * by load number and transportation mode under the customer looked up as "HMS".
 */
namespace Melsabex.RALDERIA.EltaVik.BO
{
    /// <summary>
    /// Load whose Properties are the Garvatix entity, shared with the base so both see the same
    /// object.
    /// </summary>
    public class GarvatixLoad : Load
    {
        private Melsabex.RALDERIA.EltaVik.BusinessEntity.GarvatixLoad m_Properties;
        private Customer customer;

        public new Melsabex.RALDERIA.EltaVik.BusinessEntity.GarvatixLoad Properties { get { return m_Properties; } set { m_Properties = value; } }

        #region Constructors

        public GarvatixLoad()
            : base()
        {
            m_Properties = new Melsabex.RALDERIA.EltaVik.BusinessEntity.GarvatixLoad();
            base.Properties = m_Properties;
        }

        public GarvatixLoad(int intLoadID)
            : this()
        {
            // The ID is set on the entity before the data layer fills it, and the vehicle
            // collection is populated only after that.
            m_Properties.setLoadID(intLoadID);
            new DA.Load().getObjectInfo(intLoadID, m_Properties);
            populateLoadVehicleCollection();
        }

        public GarvatixLoad(string loadNumber, int transportationModeID)
            : this()
        {
            int intLoadID = 0;
            customer = new Customer("HMS");
            intLoadID = new DA.Load().getObjectInfo(loadNumber, transportationModeID, customer.Properties.CustomerID, m_Properties);
            // A number lookup that returns 0 leaves the entity with default values and no
            // vehicles. Otherwise the record is fetched again by the returned ID before the
            // vehicles are populated.
            if (intLoadID != 0)
            {
                m_Properties.setLoadID(intLoadID);
                new DA.Load().getObjectInfo(intLoadID, m_Properties);
                populateLoadVehicleCollection();
            }

        }

        #endregion

    }
}

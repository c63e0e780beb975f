/*
 * Adds two free-text values, accessories and securement, to the vehicle-on-load record it
 * inherits. It declares no constructor or override, so it is built with the parameterless
 * constructor, and createFromBase copies only the inherited LoadVehicle values into it.
 */
namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    public class BelviriaLoadVehicle : LoadVehicle
    {
        #region Members
        /// <summary>
        /// Protected, so subclasses can write these directly. Neither value is copied by
        /// createFromBase, so both keep whatever they held before that call, null on a new
        /// instance.
        /// </summary>
        protected string m_strAccessories;
        protected string m_strSecurement;
        #endregion

        #region Properties
        /// <summary>
        /// Stores values for a vehicle accessories.
        /// </summary>
        public string Accessories
        {
            get
            {
                return m_strAccessories;
            }

            set
            {
                m_strAccessories = value;
            }
        }

        /// <summary>
        /// Stores values for a vehicle securement.
        /// </summary>
        public string Securement
        {
            get
            {
                return m_strSecurement;
            }

            set
            {
                m_strSecurement = value;
            }
        }
        #endregion
    }
}

/*
 * Loads a customer location leg by code, customer ID and event date. The constructor stores the
 * three keys on a fresh entity, and setProperties passes them to the data-access leg class, which
 * fills that same entity.
 */
namespace Melsabex.RALDERIA.EltaVik.BO
{
    using System;
    using Melsabex.RALDERIA.EltaVik.BusinessEntity;

    public class CustomerLocationLeg
    {
        private Melsabex.RALDERIA.EltaVik.BusinessEntity.CustomerLocationLeg m_objCustomerLocationLeg;

        public Melsabex.RALDERIA.EltaVik.BusinessEntity.CustomerLocationLeg Properties
        {
            get
            {
                return this.m_objCustomerLocationLeg;
            }
            
            set
            {
                this.m_objCustomerLocationLeg = value;
            }
        }

        public CustomerLocationLeg()
        {
            this.m_objCustomerLocationLeg = new Melsabex.RALDERIA.EltaVik.BusinessEntity.CustomerLocationLeg();
        }

        public CustomerLocationLeg(string strCode, int intCustomerID, DateTime dtmEventDate)
            : this()
        {
            Properties.Code = strCode;
            Properties.CustomerID = intCustomerID;
            Properties.EventDate = dtmEventDate;

            // setProperties reads its keys back from Properties, so all three assignments above
            // must come before this call.
            setProperties();
        }

        private void setProperties()
        {
            new Melsabex.RALDERIA.EltaVik.DA.CustomerLocationLeg().getObjectProperties(Properties.Code, Properties.CustomerID, Properties.EventDate, this.m_objCustomerLocationLeg);
        }
    }
}

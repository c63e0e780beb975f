/*
 * Loads a customer entity by numeric ID or by customer code through the data-access customer
 * class, and saves it back. Save chooses between insert and update from the ID, and does the write
 * inside a TxScope opened with TransactionScopeOption.Required.
 */
namespace Melsabex.RALDERIA.EltaVik.BO
{
    using System.Transactions;
    using Melsabex.RALDERIA.EltaVik.BusinessEntity;
    using Melsabex.RALDERIA.EltaVik.DA;
    using Melsabex.Transactions;
    
    public class Customer : ICustomer
    {
        private Melsabex.RALDERIA.EltaVik.BusinessEntity.Customer m_objProperties;

        public Melsabex.RALDERIA.EltaVik.BusinessEntity.Customer Properties
        {
            get
            {
                return this.m_objProperties;
            }
            
            set
            {
                this.m_objProperties = value;
            }
        }

        public Customer()
        {
            this.m_objProperties = new Melsabex.RALDERIA.EltaVik.BusinessEntity.Customer();
        }

        public Customer(int intCustomerID)
            : this()
        {
            Melsabex.RALDERIA.EltaVik.DA.Customer objDA = new Melsabex.RALDERIA.EltaVik.DA.Customer();

            objDA.getObjectInfo(intCustomerID, this.m_objProperties);
        }

        public Customer(string strCustomerCode)
            : this()
        {
            Melsabex.RALDERIA.EltaVik.DA.Customer objDA = new Melsabex.RALDERIA.EltaVik.DA.Customer();

            objDA.getObjectInfo(strCustomerCode, this.m_objProperties);
        }

        public virtual void Save()
        {
            using (TxScope txs = new TxScope(TransactionScopeOption.Required))
            {
                DA.Customer objDA = new DA.Customer();

                // An ID of 0 means the customer has not been stored yet, so it is inserted; any
                // other ID updates the existing row.
                if (Properties.CustomerID == 0)
                {
                    objDA.Insert(Properties);
                }
                else
                {
                    objDA.Update(Properties);
                }

                // Complete is reached only after Insert or Update returns; if either throws, the
                // scope is disposed without being completed.
                txs.Complete();
            }
        }
    }
}

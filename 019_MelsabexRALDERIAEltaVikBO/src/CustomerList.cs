/*
 * Fills itself with the customers a given user may see. SelectAll clears the list, fetches rows
 * from the shared data layer's customer fetch by user ID, and keeps only each row's customer ID
 * and name.
 */
namespace Melsabex.RALDERIA.EltaVik.BO
{
    using System.Data;
    using Melsabex.RALDERIA.EltaVik.BusinessEntity;
    using Melsabex.RALDERIA.EltaVik.DA;
    using Melsabex.Library;

    public class CustomerList : Melsabex.RALDERIA.EltaVik.BusinessEntity.CustomerList
    {
        /// <summary>
        /// Populates the CustomerList object, selects every customer that the passed in user is authorized to see.
        /// </summary>
        /// <param name="intUserID">User ID</param>
        public void SelectAll(int intUserID)
        {
            this.Clear();

            // The result-set type argument asks for a data reader, which is why the returned
            // object is cast to IDataReader.
            using (IDataReader drInfo = (IDataReader)Melsabex.RALDERIA.DA.Customer.FetchByUserID(intUserID, false, Melsabex.RALDERIA.DA.ResultSetType.DataReader))
            {
                while (drInfo.Read())
                {
                    Melsabex.RALDERIA.EltaVik.BusinessEntity.Customer objCustomer = new Melsabex.RALDERIA.EltaVik.BusinessEntity.Customer();

                    // Only ID and name are mapped, so every other field on these entries stays at
                    // its default.
                    objCustomer.setCustomerID(drInfo.ReplaceNull<int>("fdCustomerID"));
                    objCustomer.CustomerName = drInfo.ReplaceNull<string>("fdCustomerName");
                    this.Add(objCustomer);
                }
            }
        }

        /// <summary>
        /// Constructor
        /// </summary>
        public CustomerList()
            : base()
        {
        }
    }
}

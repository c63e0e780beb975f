/*
 * Fetches a customer's manufacturer links by running the dbo.spCustomerManufacturerSelect stored
 * procedure through Dapper. Dapper maps each result column onto the property with the same name,
 * so the columns must keep their fd-prefixed names.
 */
using Dapper;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Dynamic;
using Melsabex.Data;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class CustomerManufacturer
    {
        public int fdCustomerManufacturerID { get; set; }
        public int fdCustomerID { get; set; }
        public int fdManufacturerID { get; set; }
        public string fdManufacturerName { get; set; }

        public static IEnumerable<CustomerManufacturer> SelectCustomerManufacturers(int customerID, int? manufacturerID)
        {
            using (SqlConnection db = new SqlConnection(ConfigCache.GetConStr("RALDERIA")))
            {
                dynamic p = new ExpandoObject();
                p.CustomerID = customerID;
                p.ManufacturerID = manufacturerID;
                // The ExpandoObject's keys become the CustomerID and ManufacturerID parameters,
                // and a null manufacturerID goes in as a null value. Buffered is true, so all rows
                // are read before the connection is disposed and the returned sequence is still
                // usable.
                return db.Query<CustomerManufacturer>("dbo.spCustomerManufacturerSelect",
                                                      (object)p,
                                                      null,
                                                      true,
                                                      null,
                                                      CommandType.StoredProcedure);
            }
        }
    }
}

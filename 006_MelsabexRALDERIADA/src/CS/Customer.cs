/*
 * Looks up a customer's numeric ID from its customer code by running a stored procedure on the
 * RALDERIA connection and returning that procedure's return value.
 */
using System.Collections;
using System.Data;
using System.Data.SqlClient;

using Melsabex.Data;


namespace Melsabex.RALDERIA.DA.CS
{
    public class Customer
    {

         public static int FetchCustomerIDByCustomerCode(string strCustomerCode)
        {
            //Added values to hashtable
			Hashtable ht = new Hashtable();

			ht.Add("@CustomerCode", strCustomerCode);

			//Execute stored procedure
			Hashtable hashTableReturn = SqlData.RunSql("RALDERIA",
				"spFetchCustomerIDByCustomerCode",
				ht,
				CommandType.StoredProcedure);

			return (int) hashTableReturn["@RETURN_VALUE"];
        }
    }
}

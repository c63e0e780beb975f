/*
 * Resolves a location ID from a customer ID and that customer's location code through a stored
 * procedure, returning the procedure's return value.
 */
using System.Collections;
using System.Data;
using System.Data.SqlClient;

using Melsabex.Data;

namespace Melsabex.RALDERIA.DA.CS
{
    public class Location
    {
        public static int FetchLocationIDByCustomerLocationCode(string strCustomerLocationCode, int intCustomerID)
        {
            //Added values to hashtable
			Hashtable ht = new Hashtable();

			ht.Add("@CustomerID", intCustomerID);
			ht.Add("@LocationCode", strCustomerLocationCode);

			//Execute stored procedure
			Hashtable hashTableReturn = SqlData.RunSql("RALDERIA",
				"spLocationIDgetbyCustomerIDCustomerLocationCode",
				ht,
				CommandType.StoredProcedure);

			// The unboxing cast throws if the entry is missing or not an int.
			return (int) hashTableReturn["@RETURN_VALUE"];
        }
    }
}

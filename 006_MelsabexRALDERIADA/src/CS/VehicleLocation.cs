/*
 * Looks up a vehicle location by full VIN and event date with a stored procedure and returns its
 * return value as an int.
 */
using System;
using System.Collections;
using System.Data;
using System.Data.SqlClient;

using Melsabex.Data;

namespace Melsabex.RALDERIA.DA.CS
{
    public class VehicleLocation
    {
        public static int VehicleLocationSelectByWholeVINEventDate(string wholeVIN, DateTime eventDate)
        {
            //Added values to hashtable
			Hashtable ht = new Hashtable();

            ht.Add("@WholeVIN", wholeVIN);
            ht.Add("@EventDate", eventDate);

			//Execute stored procedure
			Hashtable hashTableReturn = SqlData.RunSql("RALDERIA",
				"[dbo].[spVehicleLocationSelectByWholeVINEventDate]",
				ht,
				CommandType.StoredProcedure);

			// The direct unboxing cast means a missing or non-int value throws instead of becoming
			// 0.
			return (int) hashTableReturn["@RETURN_VALUE"];
        }
    }
}

/*
 * Inserts a clear-customs assignment for a vehicle event and load through a stored procedure on
 * the RALDERIA connection and returns the procedure's return value.
 */
using System;
using System.Data.SqlClient;
using System.Collections;
using System.Data;

using Melsabex.Data;

namespace Melsabex.RALDERIA.DA
{
	/// <summary>
	/// Summary description for VehicleClearCustoms.
	/// </summary>
	public class VehicleClearCustoms
	{
		
		public static int InsertPedimentoAssignment(string strClearCustomsNumber, string strInvoiceNumber, DateTime dtmCrossingDate, int intVehicleEventID, int intLoadID, DateTime dtmClearCustomsDate)
		{

			//Added values to hashtable
			Hashtable ht = new Hashtable();

			ht.Add("@ClearCustomsNumber", strClearCustomsNumber);
			ht.Add("@VIN", strInvoiceNumber);
			ht.Add("@CrossingDate", dtmCrossingDate);
			ht.Add("@VehicleEventID", intVehicleEventID);
			ht.Add("@LoadID", intLoadID);

			// DateTime.MinValue means "no date". In that case @ClearCustomsDate is left out of the
			// parameters, so no value is sent for it instead of year 1.
			if (dtmClearCustomsDate != DateTime.MinValue)
			{
				ht.Add("@ClearCustomsDate", dtmClearCustomsDate);
			}
			
			//Execute stored procedure
			Hashtable hashTableReturn = SqlData.RunSql("RALDERIA",
				"spVehicleClearCustomsInsert",
				ht,
				CommandType.StoredProcedure);

			return (int) hashTableReturn["@RETURN_VALUE"];

		}


	}
}

/*
 * Runs the two rail-exceptions report procedures under "IDM" and returns each result as a DataSet;
 * the two methods differ only in filtering by origin ID or by destination ID.
 */
using System.Collections;
using System.Data;
using Melsabex.Data;

namespace Melsabex.IDM.DA
{
	public class RailExceptions
	{
		#region "Extract"
		public static DataSet RptRailExceptionsbyOriginID(int companyID, string startDate, string endDate, int originID)
		{

			Hashtable arrParams;

			arrParams = new Hashtable();
			arrParams.Add("@CompanyID", companyID);
			// Start and end dates are sent as strings, so their format is whatever the caller
			// passes; nothing here parses or checks them.
			arrParams.Add("@StartDate", startDate);
			arrParams.Add("@EndDate", endDate);
			arrParams.Add("@OriginID", originID);

			// Run stored procedure and retrieve returned data
			return SqlData.GetDataSet("IDM", "spRptRailExceptionsbyOriginID", arrParams, CommandType.StoredProcedure, "");
		}
		public static DataSet RptRailExceptionsbyDestinationID(int companyID, string startDate, string endDate, int destinationID)
		{

			Hashtable arrParams;

			arrParams = new Hashtable();
			arrParams.Add("@CompanyID", companyID);
			arrParams.Add("@StartDate", startDate);
			arrParams.Add("@EndDate", endDate);
			arrParams.Add("@DestinationID", destinationID);

			// Run stored procedure and retrieve returned data
			return SqlData.GetDataSet("IDM", "spRptRailExceptionsbyDestinationID", arrParams, CommandType.StoredProcedure, "");
		}
		#endregion
	}
}

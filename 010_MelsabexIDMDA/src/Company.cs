/*
 * Returns, as a DataSet, the companies for a login name and right code by running
 * dbo.spCompanyGetByLoginRightCode under the "SecurityManager" key rather than "IDM".
 */
using System.Collections;
using System.Data;
using Melsabex.Data;
using System.Data.SqlClient;

namespace Melsabex.IDM.DA
{
	public class Company
	{
		#region GetCompanysByLoginName
		public static DataSet GetCompanysByLoginName(string strLoginName, string strRightCode)
		{
			// Declare local variables
			Hashtable arrParams;

			// Run the stored procedure and return data
			arrParams = new Hashtable();
			arrParams.Add("@LoginName", strLoginName);
			arrParams.Add("@RightCode", strRightCode);
			return SqlData.GetDataSet("SecurityManager", "dbo.spCompanyGetByLoginRightCode", arrParams, System.Data.CommandType.StoredProcedure, "");        
		}
		#endregion
	}
}

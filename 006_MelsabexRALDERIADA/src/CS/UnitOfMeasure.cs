using System.Collections;
using System.Data;
using System.Data.SqlClient;

using Melsabex.Data;

namespace Melsabex.RALDERIA.DA.CS
{
    public class UnitOfMeasure
    {
        private const string APP_RALDERIA = "RALDERIA";

        /// <summary>
		/// Get all the types - either ODS or DataTable
		/// </summary>
		/// <returns>DataTable</returns>
		public static object SelectAll(ResultSetType objResultSetType)
		{
			// A null parameter table is cast so the call resolves to the Hashtable overload of
			// GetData.
			return SqlData.GetData(APP_RALDERIA, "[dbo].[spUnitOfMeasureFetch]", (Hashtable)null, 
				(int)objResultSetType, CommandType.StoredProcedure, "");
		}
    }
}

/*
 * Maps insert, select, update and delete of alert types onto stored procedures through SqlData.
 * Insert, Update and Delete call RunSql and return the procedure's result, read from the
 * "@RETURN_VALUE" entry of the returned table. Select and SelectAll call GetData, and the
 * ResultSetType the caller passes chooses what kind of object comes back.
 */
using System;
using System.Data.SqlClient;
using System.Collections;
using System.Data;

using Melsabex.Data;

namespace Melsabex.RALDERIA.DA
{
	/// <summary>
	/// Summary description for AlertType.
	/// </summary>
	public class AlertType
	{
		private const string APP_RALDERIA = "RALDERIA";

		public static int Insert(string strCode, string strDescription)
		{
		
			Hashtable ht = new Hashtable();

			ht.Add("@AlertTypeCode",strCode);	
			ht.Add("@AlertDescription",strDescription);		

			Hashtable hashTableReturn = SqlData.RunSql(APP_RALDERIA,
				"dbo.spAlertTypeInsert",
				ht,
				CommandType.StoredProcedure);

			// Convert.ToInt32 turns a missing or null return value into 0 rather than throwing.
			// The direct casts in the CS classes would throw in that case.
			return System.Convert.ToInt32(hashTableReturn["@RETURN_VALUE"]);
		}

		/// <summary>
		/// intAlertTypeID is added to the parameter table as @AlertTypeID, so the procedure
		/// returns the matching alert type.
		/// </summary>
		public static object Select(int intAlertTypeID, ResultSetType objResultSetType)
		{
			String tables = string.Empty;			
			
			Hashtable ht = new Hashtable();
			
			ht.Add("@AlertTypeID",intAlertTypeID);	

			return SqlData.GetData(APP_RALDERIA, "[dbo].[spAlertTypeSelect]", 
				ht, (int)objResultSetType, System.Data.CommandType.StoredProcedure, tables);
		}	

		public static object SelectAll(ResultSetType objResultSetType)
		{
			String tables = string.Empty;			
			// No entries are added, so this call sends no parameters; UnitOfMeasure.SelectAll
			// passes null instead of an empty table.
			Hashtable ht = new Hashtable();
			
			return SqlData.GetData(APP_RALDERIA, "[dbo].[spAlertTypeSelectAll]", 
				ht, (int)objResultSetType, System.Data.CommandType.StoredProcedure, tables);
		}

		public static int Update(int intAlertTypeID, string strCode, string strDescription)
		{
			Hashtable ht = new Hashtable();

			ht.Add("@AlertTypeID",intAlertTypeID);	
			ht.Add("@AlertTypeCode",strCode);	
			ht.Add("@AlertDescription",strDescription);		

			Hashtable hashTableReturn = SqlData.RunSql(APP_RALDERIA,
				"dbo.spAlertTypeUpdate",
				ht,
				CommandType.StoredProcedure);
				
			// As in Insert, the result is the procedure's return value, or 0 if the entry is
			// absent.
			return System.Convert.ToInt32(hashTableReturn["@RETURN_VALUE"]);
		}

		public static int Delete(int intAlertTypeID)
		{
			Hashtable ht = new Hashtable();

			ht.Add("@AlertTypeID",intAlertTypeID);	
			
			Hashtable hashTableReturn = SqlData.RunSql(APP_RALDERIA,
				"dbo.spAlertTypeDelete",
				ht,
				CommandType.StoredProcedure);
				
			// Delete returns the return value the same way, so a caller can only tell outcomes
			// apart by the number the procedure chooses.
			return System.Convert.ToInt32(hashTableReturn["@RETURN_VALUE"]);
		}
	}
}

/*
 * Reads and updates per-customer alert notification options through stored procedures. Fetch and
 * SelectODS read through SqlData.GetData, and Update writes the from and reply-to addresses
 * through SqlData.RunSql. Each call builds its own parameter table, and the calls share only the
 * connection name.
 */
using System;
using System.Data.SqlClient;
using System.Collections;
using System.Data;

using Melsabex.Data;

namespace Melsabex.RALDERIA.DA
{
	/// <summary>
	/// Summary description for NotiificationOptions.
	/// </summary>
	public class AlertNotificationOptions
	{
		private const string APP_RALDERIA = "RALDERIA";

		/// <summary>
		/// The enum is passed to GetData as an int, so the caller picks the shape of the returned
		/// object and must cast it.
		/// </summary>
		public static object Fetch(int customerID, string AlertTypeCode, ResultSetType objResultSetType)
		{
			Hashtable ht = new Hashtable();
			String tables = string.Empty;


			ht.Add("@alertTypeCode",AlertTypeCode);	
			ht.Add("@CustomerID", customerID);
			return SqlData.GetData(APP_RALDERIA, "[dbo].[spAlertTypeNotificationOptionFetchByAlertType]", 
				ht, (int)objResultSetType, System.Data.CommandType.StoredProcedure, tables);
		}

		public static DataSet SelectODS(int intCustomerID)
		{
			String tables = string.Empty;
			//Build params for stored procedure
			Hashtable ht = new Hashtable();
			ht.Add("@CustomerID", intCustomerID);

			// The cast throws InvalidCastException if GetData returns anything other than a
			// DataSet.
			return (DataSet) SqlData.GetData(APP_RALDERIA,
				"[dbo].[spAlertTypeNotificatioOptionFetch]",
				ht, 
				(int)ResultSetType.DataSetODS,
				System.Data.CommandType.StoredProcedure, 
				tables);
		}

		public static void Update(int intNotificationID, int intCustomerID, int intAlertTypeID, string strFromEmail, string strReplyToEmail)
		{
			Hashtable ht = new Hashtable();

			ht.Add("@NotificationID",intNotificationID);	
			ht.Add("@customerID", intCustomerID);
			ht.Add("@alertTypeID",intAlertTypeID);	
			ht.Add("@fromEmail", strFromEmail);
			ht.Add("@replyTOEmail",strReplyToEmail);	

			// Whatever RunSql returns is ignored, so the caller gets no status back.
			SqlData.RunSql(APP_RALDERIA,
				"dbo.[spAlertTypeNotificatioOptionUpdate]",
				ht,
				CommandType.StoredProcedure);

		}

	}
}

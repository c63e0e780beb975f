using System;
using System.Data.SqlClient;
using System.Collections;
using System.Data;

using Melsabex.Data;

namespace Melsabex.RALDERIA.DA
{
	/// <summary>
	/// Summary description for DVO.
	/// </summary>
	public class DVOEDI 
    {
        /// <summary>
        /// Connection name passed to SqlData for every call in this class; the customs, customer
        /// and location classes use "RALDERIA" instead.
        /// </summary>
        private const string APP_EDIFVSCMS = "EDIFVSCMS2005";

        #region Trailer80

        /// <summary>
		/// Insert a new record to EDIExportDVOTrailer80Stage table
		/// </summary>
		/// <returns>Int</returns>
		public static int Trailer80Insert(int intDVOVehicleID,
               string strVIN, 
               string strAuctionCompanyName,
               string strAuctionCompanyCode,
               string strAuctionCity,
               string strAuctionState)
        {
            //Added values to hashtable
			Hashtable ht = new Hashtable();

            ht.Add("@DVOVehicleID", intDVOVehicleID);
            ht.Add("@VIN", strVIN);
            ht.Add("@AuctionCompanyName", strAuctionCompanyName);
            ht.Add("@AuctionCompanyCode", strAuctionCompanyCode);
            ht.Add("@AuctionCity", strAuctionCity);
            ht.Add("@AuctionState", strAuctionState);
            
			//Execute stored procedure
			Hashtable hashTableReturn = SqlData.RunSql(APP_EDIFVSCMS,
				                 "[dbo].[spEDIExportDVOTrailer80StageInsert]",
				                 ht,
				                 CommandType.StoredProcedure);
            
			// Convert.ToInt32 turns a null return into 0 rather than throwing, so callers cannot
			// tell a missing return value from a zero result.
			return Convert.ToInt32(hashTableReturn["@RETURN_VALUE"]);

        }

        #endregion

        #region Invoice240

        /// <summary>
		/// Insert a new record to EDIExportDVOInvoice240Stage table
		/// </summary>
		/// <returns>Int</returns>
		public static int Invoice240Insert(int intDVOVehicleID,
               string strVIN)
        {
            //Added values to hashtable
			Hashtable ht = new Hashtable();

            ht.Add("@DVOVehicleID", intDVOVehicleID);
            ht.Add("@VIN", strVIN);
            
			//Execute stored procedure
			Hashtable hashTableReturn = SqlData.RunSql(APP_EDIFVSCMS,
				                 "[dbo].[spEDIExportDVOInvoice240StageInsert]",
				                 ht,
				                 CommandType.StoredProcedure);
            
			// Same conversion as the trailer insert: a null return value yields 0.
			return Convert.ToInt32(hashTableReturn["@RETURN_VALUE"]);

        }

        #endregion

        #region Select

        /// <summary>
        /// Select DVO Invoice and Trailer by the DVOVehicleID
        /// </summary>
        public static object Select(int intDVOVehicleID, ResultSetType objResultSetType)
        {
			// Names given to the result tables in order; the procedure must return the invoice set
			// first and the trailer set second.
			String tables = "Invoice240,Trailer80";

            Hashtable ht = new Hashtable();
            ht.Add("@DVOVehicleID", intDVOVehicleID);

            // The result type decides the returned object's shape, so callers must cast to match
            // objResultSetType.
            return SqlData.GetData(APP_EDIFVSCMS, "[dbo].[spEDIExportDVOSelectByDVOVehicleID]", 
                ht, (int)objResultSetType, System.Data.CommandType.StoredProcedure, tables);
        }

        #endregion
	}
}

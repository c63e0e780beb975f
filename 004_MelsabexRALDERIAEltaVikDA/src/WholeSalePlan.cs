/*
 * Wraps the wholesale plan stored procedures. Plans are read per customer and month/year, or by
 * plan ID, through an open data reader that the caller must close. They are created or changed
 * through RunSql, whose "@RETURN_VALUE" output is unboxed as the int result; each call builds its
 * own Hashtable, so calls share nothing.
 */
using System.Collections;
using System.Data;
using System.Data.SqlClient;
using System.Web;
using Melsabex.Library;
using Melsabex.Transactions;
using Melsabex.Data;

namespace Melsabex.RALDERIA.EltaVik.DA
{
    /// <summary>
    /// For Display of WholeSale Plan
    /// Methods are for Fetch, Update and Insert
    /// </summary>
    public class WholeSalePlan
    {
        /// <summary>
        /// Month and year are not range-checked here, so a month of 13 reaches the procedure as is.
        /// </summary>
        public static System.Data.IDataReader FetchPlansByCustomerIDMonthYear(int customerID, int month, int year)
        {
            Hashtable cdHashtable = new Hashtable();
            cdHashtable.Add("@CustomerID", customerID);
            cdHashtable.Add("@Month", month);
            cdHashtable.Add("@Year", year);            
            return Melsabex.Data.SqlData.GetDataReader("RALDERIA", "[dbo].[spWholesalePlanFetchByCustomerIDMonthYear]", cdHashtable, System.Data.CommandType.StoredProcedure);
        }

        public static int InsertWholeSalePlan(int customerID, int vinModelNameID, int month, int year, int wholeSalePlan)
        {
            Hashtable cdHashtable = new Hashtable();
            cdHashtable.Add("@CustomerID", customerID);
            cdHashtable.Add("@Month", month);
            cdHashtable.Add("@Year", year);
            cdHashtable.Add("@WholesalePlan", wholeSalePlan);
            cdHashtable.Add("@VINModelNameID", vinModelNameID);
            
            Hashtable cdOutputs = SqlData.RunSql("RALDERIA", "[dbo].[spWholesalePlanInsert]", cdHashtable, System.Data.CommandType.StoredProcedure);
            // The cast throws if the output table has no int under "@RETURN_VALUE".
            return (int)cdOutputs["@RETURN_VALUE"];
        }

        /// <summary>
        /// Changes only the plan amount of the row picked by WholeSalePlanID and passes the
        /// procedure's return value back unchanged.
        /// </summary>
        public static int UpdateWholeSalePlan(int WholeSalePlanID, int WholeSalePlanAmount)
        {
            Hashtable cdHashtable = new Hashtable();                     
            cdHashtable.Add("@WholesalePlan", WholeSalePlanAmount);
            cdHashtable.Add("@WholesalePlanID", WholeSalePlanID);
            Hashtable cdOutputs = SqlData.RunSql("RALDERIA", "[dbo].[spWholesalePlanUpdate]", cdHashtable, System.Data.CommandType.StoredProcedure);
            return (int)cdOutputs["@RETURN_VALUE"];
        }
        /// <summary>
        /// Fetches one plan by its ID; the reader is returned open for the caller to close.
        /// </summary>
        public static System.Data.IDataReader FetchPlansByWholeSalePlanID(int wholeSalePlanID)
        {
            Hashtable cdHashtable = new Hashtable();
            cdHashtable.Add("@WholeSalePlanID", wholeSalePlanID);           
            return Melsabex.Data.SqlData.GetDataReader("RALDERIA", "[dbo].[spWholesalePlanFetch]", cdHashtable, System.Data.CommandType.StoredProcedure);
        }
    }
}

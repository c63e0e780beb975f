/*
 * Reads and updates possessor records in IDM. Three lookups return an open IDataReader that the
 * caller must read and dispose. spPossessorIDSelectByVINFVSLoadID follows that pattern: it wraps
 * its reader in a using block and keeps only the first row's ID. spPossessorArriveFromFVS records
 * an arrival against a possessor ID, such as the one that lookup returns.
 */
using System;
using System.Data;
using System.Collections;

using Melsabex.Data;
using Melsabex.Library;

namespace Melsabex.IDM.DA
{
    public class Possessor
    {

        #region "Static Methods"

        /// <summary>
        /// Returns the reader unread and open, so disposing it is the caller's job.
        /// </summary>
        public static IDataReader GetCurrentPossessorByLoadIDAndTripNumber(int intLoadID, string strTripNumber)
        {
            Hashtable parmList = new Hashtable();
            parmList.Add("@LoadID", intLoadID);
            // The strTripNumber argument is bound to "@TripNumber".
            parmList.Add("@TripNumber", strTripNumber);
            return SqlData.GetDataReader("IDM", "spPossessorGetByLoadIDAndTripNumber", parmList, CommandType.StoredProcedure);
        }
        public static IDataReader GetPossessorByVINHeaderID(int intVINHeaderID)
        {
            Hashtable parmList = new Hashtable();
            parmList.Add("@VINHeaderID", intVINHeaderID);

            return SqlData.GetDataReader("IDM", "spPossessorGetByVINHeaderID", parmList, CommandType.StoredProcedure);
        }

        /// <summary>
        /// Takes the same single parameter as GetPossessorByVINHeaderID but calls the procedure for
        /// the active possessor.
        /// </summary>
        public static IDataReader GetCurrentPossessorIDByVINHeaderID(int intVINHeaderID)
        {
            Hashtable parmList = new Hashtable();
            parmList.Add("@VINHeaderID", intVINHeaderID);

            return SqlData.GetDataReader("IDM", "spPossessorGetActiveByVINHeaderID", parmList, CommandType.StoredProcedure);
        }

        /// <summary>
        /// Returns 0 when the reader has no row. When there are several rows, only the first is
        /// read, and the rest are dropped when the reader is disposed.
        /// </summary>
        public static int spPossessorIDSelectByVINFVSLoadID(string strVIN, int intLoadID)
        {
            Hashtable parmList = new Hashtable();
            parmList.Add("@VIN", strVIN);
            parmList.Add("@LoadID", intLoadID);

            int intPossessorID = 0;

            using (IDataReader dr = SqlData.GetDataReader("IDM", "spPossessorSelectByVINFVSLoadID", parmList, CommandType.StoredProcedure))
            {
                if (dr.Read())
                {
                    // The column is taken by the name fdPossessorID, so this line depends on that
                    // name in the procedure's result.
                    intPossessorID = Library.Extensions.ReplaceNull<int>(dr, "fdPossessorID");
                }

            }

            return intPossessorID;
        }

        public static void spPossessorArriveFromFVS(int intPossessorID, int intUserID, System.DateTime dtmActualArrival, int intLoadID, string strEventSourceInfo)
        {
            Hashtable parmList = new Hashtable();
            parmList.Add("@PossessorID", intPossessorID);
            parmList.Add("@UserID", intUserID);
            parmList.Add("@ArrivalDate", dtmActualArrival);
            // The load ID goes to @RALDERIALoadID, and the arrival timestamp goes to @ArrivalDate
            // with its time part intact.
            parmList.Add("@RALDERIALoadID", intLoadID);
            parmList.Add("@EventSourceDetails", strEventSourceInfo);

            SqlData.RunSql("IDM", "spPossessorArriveFromFVS", parmList, CommandType.StoredProcedure);
        }
        #endregion
    }
}

/*
 * Runs two weekly rolling volume reports on the EDIFVSCMS2005 connection. Each report sends the
 * number of weeks as its only parameter and returns the DataSet from SqlData.GetDataSet.
 */
using System.Collections;
using System.Data;
using System.Data.SqlClient;

using Melsabex.Data;

namespace Melsabex.RALDERIA.DA.CS
{
    public class Reports
    {
        //Aggregate Stats By Business Line
        public static DataSet AggregateVinDaysVolumesbyWeekRolling(int intNumberOfWeeks)
        {
            // Add parameters
            Hashtable ht = new Hashtable();
            ht.Add("@NumberOfWeeks", intNumberOfWeeks);

            // GetDataSet already returns a DataSet, so unlike the GetData calls elsewhere, no cast
            // from object is needed.
            return SqlData.GetDataSet("EDIFVSCMS2005", "spRPTAggregateVolumeByBusinessLineVINDaysByDateByWeek", ht, CommandType.StoredProcedure, "");
        }

        public static DataSet AggregateManufacturerVinDaysbyWeekRolling(int intNumberOfWeeks)
        {
            // Add parameters
            Hashtable ht = new Hashtable();
            ht.Add("@NumberOfWeeks", intNumberOfWeeks);

            return SqlData.GetDataSet("EDIFVSCMS2005", "spRPTAggregateVolumeByBusinessLineVINDaysMfgByDateByWeek", ht, CommandType.StoredProcedure, "");
        }
    }
}

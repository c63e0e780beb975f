/*
 * Fetches inventory by transit status for a set of VINs from IDM, returned as a DataSet whose
 * table name is given as InventoryByTransitStatus.
 */
using System.Data;
using System.Collections;

using Melsabex.Data;

namespace Melsabex.IDM.DA
{
    public class InventoryByTransitStatus
    {
        #region "Static Methods"
        public static DataSet GetInventoryByTransitStatus(string strVINList)
        {
            Hashtable parmList = null;
            parmList = new Hashtable();
            // All VINs travel as one string, which this code does not split.
            parmList.Add("@VinList", strVINList);
            return SqlData.GetDataSet("IDM", "spInventoryByTransitStatus", parmList, CommandType.StoredProcedure, "InventoryByTransitStatus");
        }

        #endregion
    }
}

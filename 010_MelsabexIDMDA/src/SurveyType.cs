using System.Data;
using System.Collections;

using Melsabex.Data;

namespace Melsabex.IDM.DA
{
    /// <summary>
    /// Looks up the survey types that are set up for one location.
    /// </summary>
    public class SurveyType
    {
        #region "Static Methods"
        public static DataSet GetSurveyTypesByLocationID(int intLocationID)
        {
            Hashtable parmList = new Hashtable();
            parmList.Add("@LocationID", intLocationID);
            return SqlData.GetDataSet("IDM", "dbo.spSurveyTypeGetByLocationID", parmList, CommandType.StoredProcedure, "");
        }
        #endregion
    }
}

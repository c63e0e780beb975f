/*
 * Reads from the EDI database the partner rows returned by
 * dbo.spGetPartnersFromPartnerDistribution928Exporter for one location and carrier, as a DataSet.
 */
using System.Collections;
using System.Data;

using Melsabex.Data;

namespace Melsabex.IDM.DA
{
    public class PartnerDistribution
    {
        #region GetPartnerIDs
        
        public static DataSet GetPartnerIDsDataSet(int intLocationID, int intCarrierID)
        {
            Hashtable parmList = new Hashtable();
            parmList.Add("@LocationID", intLocationID);
            parmList.Add("@CarrierID", intCarrierID);

            // A null table name is passed here, where other classes pass an empty string.
            return SqlData.GetDataSet(
                "EDI",
                "dbo.spGetPartnersFromPartnerDistribution928Exporter",
                parmList,
                CommandType.StoredProcedure,
                null);
        }
        #endregion
    }
}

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
    /// Reads per-user configuration values by key.
    /// </summary>
    public class UserCustomApplicationSettings
    {
        public const string WELCOMEMESSAGEKEY = "WELCOMEMESSAGE";
        
        public static System.Data.IDataReader GetUserWelcomeMessage(int userID)
        {
            Hashtable cdHashtable = new Hashtable();
            cdHashtable.Add("@UserID", userID);
            cdHashtable.Add("@ConfigKey", WELCOMEMESSAGEKEY);
            // GetData is called with RETURN_DR and an empty string as its last arguments, and the result
            // is cast to IDataReader; the cast throws if GetData returns another type.
            return (System.Data.IDataReader)SqlData.GetData("RALDERIA",
                                       "[config].[spUserCustomApplicationSettingFetchByUserIDConfigurationKey]",
                                       cdHashtable, (int)SqlData.ACTION_OPTIONS.RETURN_DR, System.Data.CommandType.StoredProcedure, "");
        }
        
    }
}

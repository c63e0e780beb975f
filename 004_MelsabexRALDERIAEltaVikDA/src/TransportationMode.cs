/*
 * Looks up transport modes in RALDERIA. A static method finds an ID by description using its own
 * table, and an instance method returns an open reader of all modes, passing null parameters, for
 * the caller to dispose.
 */
using System.Data;
using System.Collections;
using Melsabex.Data;

namespace Melsabex.RALDERIA.EltaVik.DA
{
    public class TransportationMode
        : DABase
    {
        /// <summary>
        /// Static, so it ignores the inherited parameter tables. The return value is unboxed
        /// directly to int.
        /// </summary>
        public static int SelectTransportationModeIDbyDescription(string strDescription)
        {
            Hashtable htb = new Hashtable();
            htb.Add("@Description", strDescription);

            return (int)SqlData.RunSql(
                    Melsabex.Data.Configuration.Databases.RALDERIA,
                    "[dbo].[spTransportationModeIDFetchByDescription]", htb,
                    System.Data.CommandType.StoredProcedure)[SqlData.RETURN_VALUE];
        }

        public IDataReader SelectAll()
        {
            return SqlData.GetDataReader(
                    Melsabex.Data.Configuration.Databases.RALDERIA,
                    "[dbo].[spTransportationModeSelect]", null,
                    System.Data.CommandType.StoredProcedure);
        }
    }
}

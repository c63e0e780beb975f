/*
 * Adds an agency by name through the spAgencyAdd procedure under the "IDM" key and returns that
 * procedure's return value as an int.
 */
using System;
using System.Collections;
using System.Data;
using Melsabex.Data;
using System.Data.SqlClient;

namespace Melsabex.IDM.DA
{

	public class Agency
	{
        #region AgencyAdd
        public static int AgencyAdd(String strAgency)
        {
            // Run stored procedure and retrieve returned data
            int intReturn;
            Hashtable arrParams;

            arrParams = new Hashtable();
            arrParams.Add("@Agency", strAgency);

            // The (int) unboxing cast throws unless the "@RETURN_VALUE" entry holds a boxed int.
            intReturn = (int)SqlData.RunSql("IDM", "spAgencyAdd", arrParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
            return intReturn;
        }
        #endregion
	}
}

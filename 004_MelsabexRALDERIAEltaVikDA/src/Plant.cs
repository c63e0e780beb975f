/*
 * Looks up a plant ID from a manufacturer ID and plant code with one stored procedure and returns
 * the procedure's @RETURN_VALUE as an Int32, using a parameter table built fresh for each call.
 */
using System;
using System.Data;
using Melsabex.Data;
using System.Collections;

namespace Melsabex.RALDERIA.EltaVik.DA
{
    public class Plant : DABase
    {
        public int FetchPlantIDByManufactuererIDPlantCode(int manufacturerID, string plantCode)
        {
            Hashtable htbParams = new Hashtable();

            htbParams.Add("@PlantCode", plantCode);
            htbParams.Add("@ManufacturerID", manufacturerID);

            // Execute; send back an int.
            Hashtable hashReturn = SqlData.RunSql("RALDERIA", "[dbo].[spPlantIDGetFromPlantCodeManufacturerID]", htbParams, CommandType.StoredProcedure);
            return ((Int32)hashReturn["@RETURN_VALUE"]);

        }

    }
}

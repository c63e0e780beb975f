/*
 * Records a vehicle's next destination through one stored procedure, offered as two Insert
 * overloads that differ in which parameters they send. Each overload returns the unboxed
 * "@RETURN_VALUE" that RunSql hands back.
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
    /// Data logic for recording a vehicle's next destination location
    /// </summary>
    public class VehicleNextDestinationLocation
    {
        public static int Insert(int vehicleEventID, int vehicleID, int destinationLocationID)
        {
            Hashtable cdHashtable = new Hashtable();
            cdHashtable.Add("@VehicleEventID", vehicleEventID);
            cdHashtable.Add("@VehicleID", vehicleID);
            cdHashtable.Add("@DestinationLocationID", destinationLocationID);
           
            Hashtable cdOutputs = SqlData.RunSql("RALDERIA", "[dbo].[spVehicleNextDestinationLocationInsert]", cdHashtable, System.Data.CommandType.StoredProcedure);
            return (int)cdOutputs["@RETURN_VALUE"];
        }

        public static int Insert(int vehicleEventID, int vehicleID, int? destinationLocationID, int? carrierID)
        {
            Hashtable cdHashtable = new Hashtable();
            cdHashtable.Add("@VehicleEventID", vehicleEventID);
            cdHashtable.Add("@VehicleID", vehicleID);
            cdHashtable.Add("@DestinationLocationID", destinationLocationID);
            cdHashtable.Add("@CarrierID", carrierID);
            Hashtable cdOutputs = SqlData.RunSql("RALDERIA", "[dbo].[spVehicleNextDestinationLocationInsert]", cdHashtable, System.Data.CommandType.StoredProcedure);
            return (int)cdOutputs["@RETURN_VALUE"];
        }
    }
}

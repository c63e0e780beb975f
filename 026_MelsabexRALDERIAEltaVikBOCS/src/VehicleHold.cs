/*
 * Static data-access helpers for vehicle hold codes in the RALDERIA database. Each method opens
 * its own connection from the cached connection string and calls one stored procedure through
 * Dapper. A hold is started or released against a vehicle event, and can be looked up either by
 * vehicle or by the event that began or ended it. Parameters are built as an ExpandoObject, and
 * its property names become the procedure's parameter names.
 */
using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Linq;
using Dapper;
using Melsabex.Data;
using System.Dynamic;
using System.Data;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class VehicleHold
    {
        #region properties

        public string fdHoldCode { get; set; }

        #endregion

        public static int InsertVehicleHold(int vehicleID, int vehicleEventID, string holdCode, DateTime startDate)
        {
            using (var connection = new SqlConnection(ConfigCache.GetConStr("RALDERIA")))
            {
                // Expando members map by name to @VehicleID, @VehicleEventID, @HoldCode and
                // @StartDate, so renaming one changes what the procedure receives.
                dynamic _args = new ExpandoObject();
                _args.VehicleID = vehicleID;
                _args.VehicleEventID = vehicleEventID;
                _args.HoldCode = holdCode;
                _args.StartDate = startDate;

                // Casting to object keeps the call statically bound, so the result is a typed
                // IEnumerable<int>. FirstOrDefault yields 0 when the procedure returns no row.
                return Dapper.SqlMapper.Query<int>(connection, sql: "dbo.spVehicleHoldCodeInsert_EF", param: _args as object, commandType: CommandType.StoredProcedure).FirstOrDefault();
            }
        }

        public static int ReleaseVehicleHold(int vehicleID, int vehicleEventID, string holdCode, DateTime endDate)
        {
            using (var connection = new SqlConnection(ConfigCache.GetConStr("RALDERIA")))
            {
                dynamic _args = new ExpandoObject();
                _args.VehicleID = vehicleID;
                _args.VehicleEventID = vehicleEventID;
                _args.HoldCode = holdCode;
                _args.EndDate = endDate;

                return Dapper.SqlMapper.Query<int>(connection, sql: "dbo.spVehicleHoldCodeRelease_EF", param: _args as object, commandType: CommandType.StoredProcedure).FirstOrDefault();
            }
        }

        public static IEnumerable<String> SelectActiveHoldsByVehicleID(int vehicleID)
        {
            using (var connection = new SqlConnection(ConfigCache.GetConStr("RALDERIA")))
            {
                dynamic _args = new ExpandoObject();
                _args.VehicleID = vehicleID;

                // Dapper buffers results by default, so the whole sequence is read before the
                // using block disposes the connection. An empty sequence means the vehicle has no
                // active holds.
                return Dapper.SqlMapper.Query<string>(connection, sql: "dbo.spVehicleHoldCodeSelectActive", param: _args as object, commandType: CommandType.StoredProcedure);
            }
        }

        public static string SelectVehicleHoldByBeginVehicleEventID(int vehicleEventID)
        {
            using (var connection = new SqlConnection(ConfigCache.GetConStr("RALDERIA")))
            {
                dynamic _args = new ExpandoObject();
                _args.VehicleEventID = vehicleEventID;

                // Returns null when no hold began with this event.
                return Dapper.SqlMapper.Query<string>(connection, sql: "dbo.spVehicleHoldCodeSelectByBeginVehicleEventID", param: _args as object, commandType: CommandType.StoredProcedure).FirstOrDefault();
            }
        }

        public static string SelectVehicleHoldByEndVehicleEventID(int vehicleEventID)
        {
            using (var connection = new SqlConnection(ConfigCache.GetConStr("RALDERIA")))
            {
                dynamic _args = new ExpandoObject();
                _args.VehicleEventID = vehicleEventID;

                return Dapper.SqlMapper.Query<string>(connection, sql: "dbo.spVehicleHoldCodeSelectByEndVehicleEventID", param: _args as object, commandType: CommandType.StoredProcedure).FirstOrDefault();
            }
        }
    }
}

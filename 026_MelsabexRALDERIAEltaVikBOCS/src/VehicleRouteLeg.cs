using Dapper;
using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Dynamic;
using System.Linq;
using Melsabex.Data;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    /// <summary>
    /// One leg of a vehicle route: its actual arrival/departure and planned transit and dwell days.
    /// </summary>
    public class VehicleRouteLeg
    {
        public int fdVehicleRouteLegID { get; set; }
        public DateTime? fdATA { get; set; }
        public DateTime? fdATD { get; set; }
        public decimal? fdPlannedDaysTransit { get; set; }
        public decimal? fdPlannedDaysDwell { get; set; }

        /// <summary>
        /// Gets the active legs of a vehicle route in route order
        /// </summary>
        /// <param name="vehicleRouteID">The VehicleRouteID</param>
        public static IEnumerable<VehicleRouteLeg> SelectVehicleRouteLegs(int vehicleRouteID)
        {
            using (var con = new SqlConnection(ConfigCache.GetConStr("RALDERIA")))
            {
                dynamic param = new ExpandoObject();
                param.VehicleRouteID = vehicleRouteID;
                return con.Query<VehicleRouteLeg>("route.spVehicleRouteLegSelectByVehicleRouteID", (object)param, commandType: System.Data.CommandType.StoredProcedure);
            }
        }

        /// <summary>
        /// Writes the departure and arrival estimates of this leg; a null estimate is passed through as is.
        /// </summary>
        public int UpdateEstimates(DateTime? etd, DateTime? eta)
        {
            using (var con = new SqlConnection(ConfigCache.GetConStr("RALDERIA")))
            {
                dynamic param = new ExpandoObject();
                param.VehicleRouteLegID = this.fdVehicleRouteLegID;
                param.ETD = etd;
                param.ETA = eta;
                return con.Query<int>("route.spVehicleRouteLegUpdateEstimates", (object)param, commandType: System.Data.CommandType.StoredProcedure).FirstOrDefault();
            }
        }
    }
}

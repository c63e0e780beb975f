/*
 * Loads the latest carrier record for a vehicle through a stored procedure mapped with Dapper and
 * copies its columns onto the new instance.
 */
using System;
using System.Collections.Generic;

using System.Data;
using Dapper;
using Melsabex.Data;
using Melsabex.RALDERIA.EltaVik;
using System.Data.SqlClient;


namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
	public class VehicleCarrier
	{
		public int fdVehicleCarrierID { get; set; }

		public int? fdCarrierID { get; set; }

		public int fdVehicleID { get; set; }

		public int? fdTransportationModeID { get; set; }

		public int fdVehicleEventID { get; set; }

		public DateTime fdCreateDate { get; set; }

		public VehicleCarrier(int vehicleID)
		{
			using (SqlConnection con = new SqlConnection(ConfigCache.GetConStr("RALDERIA")))
			{
				dynamic param = new System.Dynamic.ExpandoObject();
				param.VehicleID = vehicleID;
				// Each returned row overwrites the fields, so with several rows the last one wins.
				// With no rows, every field keeps its default, such as 0 for the IDs and null for
				// the nullable ones.
				IEnumerable<VehicleCarrier> vehicleCarrier = SqlMapper.Query<VehicleCarrier>(con, "dbo.spVehicleCarrierSelectLatest", param: (object)param, commandType: System.Data.CommandType.StoredProcedure);
				if (vehicleCarrier != null)
				{
					foreach (VehicleCarrier vC in vehicleCarrier)
					{
						this.fdVehicleCarrierID = vC.fdVehicleCarrierID;
						this.fdCarrierID = vC.fdCarrierID;
						this.fdVehicleID = vC.fdVehicleID;
						this.fdTransportationModeID = vC.fdTransportationModeID;
						this.fdVehicleEventID = vC.fdVehicleEventID;
						this.fdCreateDate = vC.fdCreateDate;
					}
				}
			}
		}
	}
}

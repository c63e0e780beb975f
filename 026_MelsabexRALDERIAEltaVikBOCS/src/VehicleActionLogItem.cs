/*
 * Holds the status, park zone, bay and optional carrier that an action records.
 */
namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
	public class VehicleActionLogItem
	{
		public int StatusID { get; set; }

		public int ParkZoneID { get; set; }

		public string BayLocation { get; set; }

		public int? CarrierID { get; set; }
	}
}

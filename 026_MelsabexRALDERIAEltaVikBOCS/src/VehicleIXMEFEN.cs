/*
 * Fetches the first result row of a stored procedure for one vehicle on a short-lived context,
 * returning null when no row comes back.
 */
using System.Linq;
using dbo_Entity = Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
	public class VehicleIXMEFEN
	{
		public VehicleIXMEFEN()
		{}

		public static dbo_Entity.dbo_spVehicleIXMEFENSelectByVehicleID_Result SelectOriginDestinationSPLCByVehicleID(int vehicleID)
		{
			using (RALDERIAEntities entityContext = new RALDERIAEntities())
			{
				return entityContext.dbo_spVehicleIXMEFENSelectByVehicleID(vehicleID).FirstOrDefault();
			}
		}
	}
}

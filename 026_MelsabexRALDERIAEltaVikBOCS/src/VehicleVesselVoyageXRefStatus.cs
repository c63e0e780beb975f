/*
 * Looks up a vehicle-voyage link status ID from its status text with one stored procedure call.
 */
using System.Linq;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.Common;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
  public class VehicleVesselVoyageXRefStatus
  {
    public VehicleVesselVoyageXRefStatus()
    {

    }

    public static int SelectStatusIDByStatus(string status)
    {
      using (RALDERIAEntities _context = new RALDERIAEntities())
      {
        // An empty result gives null, and .Value then throws InvalidOperationException instead of
        // returning 0.
        int _statusID = _context.dbo_spVehicleVesselVoyageXRefStatusSelectIDByStatus(status).FirstOrDefault().Value;
        return _statusID;
      }
    }

  }
}

/*
 * Holds a location ID fixed at construction and exposes it read-only.
 */
namespace Melsabex.RALDERIA.EltaVik.BO
{
	/// <summary>
	/// Summary description for VehicleLocation.
	/// </summary>
	public class VehicleLocation
	{
		private int m_intLocationID;

		public int LocationID
		{
			get { return m_intLocationID; }
		}

		public VehicleLocation(int intLocationID)
		{
			m_intLocationID = intLocationID;
		}
	}
}

/*
 * Inserts a skeleton type for a customer through a stored procedure. The value the procedure
 * returns is read but not used.
 */
namespace Melsabex.RALDERIA.EltaVik.BO
{
	using System.Linq;
	using Melsabex.Data;
	using Melsabex.RALDERIA.EltaVik.DA;

	public class RouteSkeletonType
	{
		public static void InsertSkeletonType(int CustomerID, string TypeName)
		{
			using (Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities dc = new Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities())
			{
				int? insertSkeleton = dc.route_spSkeletonTypeInsert(CustomerID, TypeName).FirstOrDefault();
			}
		}
	}
}

/*
 * Inserts or updates, and deletes, route definitions through one stored procedure call each. A
 * route is described by origin, final location, first-leg destination and mode, distributor
 * destination and mode, and a primary flag.
 */
using System;
using System.Linq;
using Entity = Melsabex.RALDERIA.EltaVik.Entity;
using EntityDataModel = Melsabex.RALDERIA.EltaVik.EntityDataModel;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class tdmRoute
    {
        public static int? Insert(int originLocationID, int routeFinalLocationID, int firstLegDestinationLocationID, int firstLegTransportMode, int distributorDestinationLocationID, int distributorTransportMode, bool isPrimary)
        {
            using (var ralderiaEntities = new EntityDataModel.RALDERIAEntities())
            {
                // Single requires exactly one result row and throws InvalidOperationException
                // otherwise. The returned route ID may itself be null.
                var routeID = ralderiaEntities.dbo_spAztecaRouteInformationInsertUpdate(originLocationID, routeFinalLocationID, firstLegDestinationLocationID, firstLegTransportMode, distributorDestinationLocationID, distributorTransportMode, isPrimary).Single();
                return routeID;
            }

        }

        public static int? Remove(int originLocationID, int routeFinalLocationID, int firstLegDestinationLocationID, int firstLegTransportMode, int distributorDestinationLocationID, int distributorTransportMode, bool isPrimary)
        {
            using (var ralderiaEntities = new EntityDataModel.RALDERIAEntities())
            {
                // Passes the same parameters to the delete procedure under the same single-row
                // rule, and returns its nullable int unchanged.
                var routeID = ralderiaEntities.dbo_spAztecaRouteInformationDelete(originLocationID, routeFinalLocationID, firstLegDestinationLocationID, firstLegTransportMode, distributorDestinationLocationID, distributorTransportMode, isPrimary).Single();
                return routeID;
            }

        }



    }
}

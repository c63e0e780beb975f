/*
 * Static wrappers around the route-schema junction procedures in RALDERIA. Each call builds its
 * own Hashtable, so calls share no parameter state. The write methods convert the procedure's
 * return value with Extensions.To<int>, passing 0 as the second argument, instead of casting it as
 * the DABase classes do.
 */
using System.Data;
using System.Collections;
using Melsabex.Common;
using Melsabex.Data;

namespace Melsabex.RALDERIA.EltaVik.DA
{
    public class RouteCodeJunction
    {
        /// <summary>
        /// Sends an empty table rather than null. The DataSet holds whatever junction rows the
        /// procedure returns.
        /// </summary>
        public static DataSet Fetch()
        {
            Hashtable htbParams = new Hashtable();
            return SqlData.GetDataSet(
                    Melsabex.Data.Configuration.Databases.RALDERIA,
                    "[route].spFetchRouteCodeJunctions", htbParams, 
                    CommandType.StoredProcedure, "");
        }

        /// <summary>
        /// Passes the acting user along with the ID to delete. The int result is the procedure's
        /// return value as converted by Extensions.To.
        /// </summary>
        public static int Delete(int routeCodeJunctionID, int currentUserID)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@RouteCodeJunctionID", routeCodeJunctionID);
            htbParams.Add("@CurrentUserID", currentUserID);

            return Extensions.To<int>(SqlData.RunSql(
                    Melsabex.Data.Configuration.Databases.RALDERIA,
                    "[route].spRouteCodeJunctionDelete", htbParams,
                    CommandType.StoredProcedure)[SqlData.RETURN_VALUE], 0);
        }

        /// <summary>
        /// Insert and Update take the same fields in the same order, with Update adding the
        /// junction ID first. Adding a field means changing both parameter lists together.
        /// </summary>
        public static int Insert(
            string originRouteCode, string destinationRouteCode, int junctionNumber, int routeLocationID, int carrierID,
            string code, string description, int customerID)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@OriginRouteCode", originRouteCode);
            htbParams.Add("@DestinationRouteCode", destinationRouteCode);
            htbParams.Add("@JunctionNumber", junctionNumber);
            htbParams.Add("@RouteLocationID", routeLocationID);
            htbParams.Add("@CarrierID", carrierID);
            htbParams.Add("@Code", code);
            htbParams.Add("@Description", description);
            htbParams.Add("@CustomerID", customerID);

            return Extensions.To<int>(SqlData.RunSql(
                    Melsabex.Data.Configuration.Databases.RALDERIA,
                    "[route].spRouteCodeJunctionInsert", htbParams,
                    CommandType.StoredProcedure)[SqlData.RETURN_VALUE], 0);
        }

        public static int Update(int routeCodeJunctionID, string originRouteCode, string destinationRouteCode, 
            int junctionNumber, int routeLocationID, int carrierID, string code, string description, int customerID)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@RouteCodeJunctionID", routeCodeJunctionID);
            htbParams.Add("@OriginRouteCode", originRouteCode);
            htbParams.Add("@DestinationRouteCode", destinationRouteCode);
            htbParams.Add("@JunctionNumber", junctionNumber);
            htbParams.Add("@RouteLocationID", routeLocationID);
            htbParams.Add("@CarrierID", carrierID);
            htbParams.Add("@Code", code);
            htbParams.Add("@Description", description);
            htbParams.Add("@CustomerID", customerID);

            return Extensions.To<int>(SqlData.RunSql(
                    Melsabex.Data.Configuration.Databases.RALDERIA, 
                    "[route].spRouteCodeJunctionUpdate", htbParams,
                    CommandType.StoredProcedure)[SqlData.RETURN_VALUE], 0);
        }
    }
}

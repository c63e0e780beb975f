/*
 * Manages the detail rows that belong to a route code junction header, with each call running one
 * stored procedure on its own EDM.RALDERIAEntities context. Details are listed and checked by
 * header ID, while the instance Insert, Update and Delete work from the fields set on the object.
 * Insert also copies the header's ID, customer and route codes into the detail row, so the header
 * must already carry its ID.
 */
using System.Collections.Generic;
using System.Linq;
using EDM = Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Entity = Melsabex.RALDERIA.EltaVik.Entity;
using BusinessEntity = Melsabex.RALDERIA.EltaVik.BusinessEntity;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class RouteCodeJunctionDetail
    {
        #region Properties

        // database fields
        public int RouteCodeJunctionDetailID { get; set; }
        public int JunctionNumber { get; set; }
        public int RouteLocationID { get; set; }
        public int CarrierID { get; set; }
        public string Code { get; set; }
        public string Description { get; set; }

        #endregion

        #region Default Constructor
        public RouteCodeJunctionDetail()
        { }
        #endregion

        #region Static Methods
        /// <summary>
        /// Lists the details for one header; ToList reads them before the context is disposed.
        /// </summary>
        public static List<Entity.spRouteCodeJunctionDetailsFetch_Result> RouteCodeJunctionDetailsFetch(int routeCodeJunctionHeaderID)
        {
            using (EDM.RALDERIAEntities context = new EDM.RALDERIAEntities())
            {
                return context.spRouteCodeJunctionDetailsFetch(routeCodeJunctionHeaderID).ToList();
            }
        }

        /// <summary>
        /// Returns the first value that the procedure yields for this header ID, junction number
        /// and detail ID.
        /// </summary>
        public static int FetchByHeaderIDAndJunction(int routeCodeJunctionHeaderID, int junction, int routeCodeJunctionDetailID)
        {
            using (EDM.RALDERIAEntities context = new EDM.RALDERIAEntities())
            {
                return context.spRouteCodeJunctionDetailFetchByHeaderIDAndJunction(routeCodeJunctionHeaderID, junction, routeCodeJunctionDetailID).FirstOrDefault().Value;
            }
        }

        /// <summary>
        /// Deletes by RouteCodeJunctionDetailID and returns the procedure's first value. A
        /// default-constructed object holds 0 here.
        /// </summary>
        public int Delete()
        {
            using (EDM.RALDERIAEntities context = new EDM.RALDERIAEntities())
            {
                return context.spRouteCodeJunctionDetailDelete(RouteCodeJunctionDetailID).FirstOrDefault().Value;
            }
        }

        /// <summary>
        /// Header values go first and detail values after. The header's RouteCodeJunctionHeaderID
        /// must already be set, either by RouteCodeJunction.Insert or by the ID constructor.
        /// </summary>
        public int Insert(RouteCodeJunction routeCodeJunctionHeader)
        {
            using (EDM.RALDERIAEntities context = new EDM.RALDERIAEntities())
            {
                return context.spRouteCodeJunctionDetailInsert(
                    routeCodeJunctionHeader.RouteCodeJunctionHeaderID,
                    routeCodeJunctionHeader.CustomerID,
                    routeCodeJunctionHeader.OriginRouteCode,
                    routeCodeJunctionHeader.DestinationRouteCode,
                    JunctionNumber,
                    RouteLocationID,
                    CarrierID,
                    Code,
                    Description
                    ).FirstOrDefault().Value;
            }
        }

        /// <summary>
        /// Sends only detail-level fields, so the header link and route codes stored with the row
        /// are left as they are.
        /// </summary>
        public int Update()
        {
            using (EDM.RALDERIAEntities context = new EDM.RALDERIAEntities())
            {
                return context.spRouteCodeJunctionDetailUpdate(
                    RouteCodeJunctionDetailID,
                    JunctionNumber,
                    RouteLocationID,
                    CarrierID,
                    Code,
                    Description
                    ).FirstOrDefault().Value;
            }
        }
        #endregion
    }
}

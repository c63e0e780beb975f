/*
 * Reads and writes route code junction headers through two data paths. The static Fetch, Delete,
 * Insert and Update overloads that take BusinessEntity.RouteCodeJunction objects or loose values
 * go through the DA.RouteCodeJunction layer. The constructor, the lookup methods and the instance
 * Insert, Update and Delete instead call stored procedures, each on its own short-lived
 * EDM.RALDERIAEntities context. The instance methods share the header fields held on the object,
 * so Insert writes back the new RouteCodeJunctionHeaderID that later Update, Delete or
 * RouteCodeJunctionDetail.Insert calls rely on. The DA-path methods rethrow any failure as a plain
 * Exception whose message names this class and the method.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using BusinessEntity = Melsabex.RALDERIA.EltaVik.BusinessEntity;
using DA = Melsabex.RALDERIA.EltaVik.DA;
using EDM = Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Entity = Melsabex.RALDERIA.EltaVik.Entity;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class RouteCodeJunction
    {
        #region Properties

        // database fields
        public int RouteCodeJunctionHeaderID { get; set; }
        /// <summary>
        /// These header fields are what the constructor loads and what the instance Insert and
        /// Update send to their stored procedures.
        /// </summary>
        public int CustomerID { get; set; }
        public string OriginRouteCode { get; set; }
        public string DestinationRouteCode { get; set; }
        public int OriginCarrierID { get; set; }
        public bool Active { get; set; }

        #endregion

        #region Default Constructor
        public RouteCodeJunction()
        { }
        #endregion

        #region RouteCodeJunctionHeaderID Constructor
        /// <summary>
        /// Copies the fields of the first row returned by spRouteCodeJunctionHeaderFetchByID. If no
        /// row comes back, data is null and reading its fields throws a NullReferenceException.
        /// </summary>
        public RouteCodeJunction(int routeCodeJunctionHeaderID)
        {
            using (EDM.RALDERIAEntities context = new EDM.RALDERIAEntities())
            {
                Entity.spRouteCodeJunctionHeaderFetchByID_Result data = context.spRouteCodeJunctionHeaderFetchByID(routeCodeJunctionHeaderID).FirstOrDefault();

                RouteCodeJunctionHeaderID = data.fdRouteCodeJunctionHeaderID;
                CustomerID = data.fdCustomerID;
                OriginRouteCode = data.fdOriginRouteCode;
                DestinationRouteCode = data.fdDestinationRouteCode;
                OriginCarrierID = data.fdOriginCarrierID;
                Active = data.fdActive;
            }
        }
        #endregion

        #region Static Methods
        /// <summary>
        /// Builds one BusinessEntity.RouteCodeJunction for each row of the first table in the
        /// DataSet returned by DA.RouteCodeJunction.Fetch, so an empty table yields an empty list.
        /// </summary>
        public static List<BusinessEntity.RouteCodeJunction> Fetch()
        {
            List<BusinessEntity.RouteCodeJunction> items = new List<BusinessEntity.RouteCodeJunction>();

            try
            {
                using (DataSet data = DA.RouteCodeJunction.Fetch())
                {
                    foreach (DataRow row in data.Tables[0].Rows)
                        items.Add(new BusinessEntity.RouteCodeJunction(row));

                    data.Dispose();
                }
            }
            catch (Exception ex)
            {
                // Only the inner message is kept, because the original exception is not attached
                // and its type and stack trace do not reach the caller. For example, a failure
                // with message "T" surfaces as "Error in
                // Melsabex.RALDERIA.BO.CS.RouteCodeJunction.Fetch: T".
                throw new Exception(string.Format("Error in {0}.{1}.{2}: {3}", "Melsabex.RALDERIA.BO.CS", "RouteCodeJunction", "Fetch", ex.Message));
            }

            return items;
        }

        /// <summary>
        /// ToList runs inside the using block, so the procedure's rows are read before the context
        /// is disposed; the same holds for every lookup below.
        /// </summary>
        public static List<string> OriginRouteCodeFetchByCustomerID(int customerID)
        {
            using (EDM.RALDERIAEntities context = new EDM.RALDERIAEntities())
            {
                return context.spRouteCodeJunctionHeaderFetchOriginCodesByCustomerID(customerID).ToList();
            }
        }

        /// <summary>
        /// The procedure takes the origin code before the customer ID, which is the reverse of this
        /// method's parameter order.
        /// </summary>
        public static List<string> DestinationRouteCodeFetchByOriginRouteCode(int customerID, string originRouteCode)
        {
            using (EDM.RALDERIAEntities context = new EDM.RALDERIAEntities())
            {
                return context.spRouteCodeJunctionHeaderFetchDestinationCodesByOriginCode(originRouteCode, customerID).ToList();
            }
        }

        public static List<Entity.spRouteCodeJunctionHeaderFetchOriginCarriersByCustomerID_Result> OriginCarriersFetchByCustomerID(int customerID)
        {
            using (EDM.RALDERIAEntities context = new EDM.RALDERIAEntities())
            {
                return context.spRouteCodeJunctionHeaderFetchOriginCarriersByCustomerID(customerID).ToList();
            }
        }

        /// <summary>
        /// Passes all four filters unchanged to spRouteCodeJunctionHeaderFetch, so the procedure
        /// decides how each filter is matched.
        /// </summary>
        public static List<Entity.spRouteCodeJunctionHeaderFetch_Result> RouteCodeJunctionHeaderFetch(int customerID, string originRouteCode, string destinationRouteCode, int originCarrierID)
        {
            using (EDM.RALDERIAEntities context = new EDM.RALDERIAEntities())
            {
                return context.spRouteCodeJunctionHeaderFetch(customerID, originRouteCode, destinationRouteCode, originCarrierID).ToList();
            }
        }

        /// <summary>
        /// Deletes by the item's RouteCodeJunctionID through the int overload. That overload
        /// already wraps failures, so an error is wrapped twice: message "X" becomes "Error in
        /// ...RouteCodeJunction.Delete: Error in ...RouteCodeJunction.Delete: X".
        /// </summary>
        public static void Delete(BusinessEntity.RouteCodeJunction routeCodeJunctionItem, int currentUserID)
        {
            try
            {
                RouteCodeJunction.Delete(routeCodeJunctionItem.RouteCodeJunctionID, currentUserID);
            }
            catch (Exception ex)
            {
                throw new Exception(string.Format("Error in {0}.{1}.{2}: {3}", "Melsabex.RALDERIA.BO.CS", "RouteCodeJunction", "Delete", ex.Message)); ;
            }
        }

        /// <summary>
        /// Forwards the ID and currentUserID to the DA layer, which carries out the delete.
        /// </summary>
        public static void Delete(int routeCodeJunctionID, int currentUserID)
        {
            try
            {
                DA.RouteCodeJunction.Delete(routeCodeJunctionID, currentUserID);
            }
            catch (Exception ex)
            {
                throw new Exception(string.Format("Error in {0}.{1}.{2}: {3}", "Melsabex.RALDERIA.BO.CS", "RouteCodeJunction", "Delete", ex.Message)); ;
            }
        }

        /// <summary>
        /// Returns the first value that spRouteCodeJunctionHeaderFetchByCriteria yields for the
        /// four criteria plus the header ID; the procedure sets what that number means.
        /// </summary>
        public static int FetchByCriteria(int customerID, string originRouteCode, string destinationRouteCode, int originCarrierID, int routeCodeJunctionHeaderID)
        {
            using (EDM.RALDERIAEntities context = new EDM.RALDERIAEntities())
            {
                return context.spRouteCodeJunctionHeaderFetchByCriteria(customerID, originRouteCode, destinationRouteCode, originCarrierID, routeCodeJunctionHeaderID).FirstOrDefault().Value;
            }
        }

        /// <summary>
        /// Unpacks the item into the eight-value overload, so a failure here is also wrapped twice,
        /// as with Delete.
        /// </summary>
        public static void Insert(BusinessEntity.RouteCodeJunction routeCodeJunctionItem)
        {
            try
            {
                RouteCodeJunction.Insert(
                    routeCodeJunctionItem.OriginRouteCode,
                    routeCodeJunctionItem.DestinationRouteCode,
                    routeCodeJunctionItem.JunctionNumber,
                    routeCodeJunctionItem.RouteLocationID,
                    routeCodeJunctionItem.CarrierID,
                    routeCodeJunctionItem.Code,
                    routeCodeJunctionItem.Description,
                    routeCodeJunctionItem.CustomerID);
            }
            catch (Exception ex)
            {
                throw new Exception(string.Format("Error in {0}.{1}.{2}: {3}", "Melsabex.RALDERIA.BO.CS", "RouteCodeJunction", "Insert", ex.Message)); ;
            }
        }

        /// <summary>
        /// Hands the eight values to DA.RouteCodeJunction.Insert in the same order they arrive.
        /// </summary>
        public static void Insert(string originRouteCode, string destinationRouteCode, int junctionNumber, int routeLocationID, int carrierID, string code, string description, int customerID)
        {
            try
            {
                DA.RouteCodeJunction.Insert(
                    originRouteCode,
                    destinationRouteCode,
                    junctionNumber,
                    routeLocationID,
                    carrierID,
                    code,
                    description,
                    customerID
                );
            }
            catch (Exception ex)
            {
                throw new Exception(string.Format("Error in {0}.{1}.{2}: {3}", "Melsabex.RALDERIA.BO.CS", "RouteCodeJunction", "Insert", ex.Message)); ;
            }
        }

        /// <summary>
        /// Deletes the header named by this object's RouteCodeJunctionHeaderID and returns the
        /// procedure's first value. Load or insert the object first, because a default-constructed
        /// object holds 0.
        /// </summary>
        public int Delete()
        {
            using (EDM.RALDERIAEntities context = new EDM.RALDERIAEntities())
            {
                return context.spRouteCodeJunctionHeaderDelete(RouteCodeJunctionHeaderID).FirstOrDefault().Value;
            }
        }

        /// <summary>
        /// Sends customer, route codes and carrier, but not Active. The returned ID is stored on
        /// this object before it is returned, so the same object can then be updated, deleted or
        /// passed as the header for detail inserts.
        /// </summary>
        public int Insert()
        {
            using (EDM.RALDERIAEntities context = new EDM.RALDERIAEntities())
            {
                RouteCodeJunctionHeaderID = context.spRouteCodeJunctionHeaderInsert(CustomerID, OriginRouteCode, DestinationRouteCode, OriginCarrierID).FirstOrDefault().Value;
            }

            return RouteCodeJunctionHeaderID;
        }

        /// <summary>
        /// Unlike Insert, this sends every header field, including Active, keyed by
        /// RouteCodeJunctionHeaderID.
        /// </summary>
        public int Update()
        {
            using (EDM.RALDERIAEntities context = new EDM.RALDERIAEntities())
            {
                return context.spRouteCodeJunctionHeaderUpdate(RouteCodeJunctionHeaderID, CustomerID, OriginRouteCode, DestinationRouteCode, OriginCarrierID, Active).FirstOrDefault().Value;
            }
        }

        /// <summary>
        /// Unpacks the item into the nine-value overload, so a failure is wrapped twice, as with
        /// Delete.
        /// </summary>
        public static void Update(BusinessEntity.RouteCodeJunction routeCodeJunctionItem)
        {
            try
            {
                RouteCodeJunction.Update(
                    routeCodeJunctionItem.OriginRouteCode,
                    routeCodeJunctionItem.DestinationRouteCode,
                    routeCodeJunctionItem.JunctionNumber,
                    routeCodeJunctionItem.RouteLocationID,
                    routeCodeJunctionItem.CarrierID,
                    routeCodeJunctionItem.Code,
                    routeCodeJunctionItem.Description,
                    routeCodeJunctionItem.CustomerID,
                    routeCodeJunctionItem.RouteCodeJunctionID
                );
            }
            catch (Exception ex)
            {
                throw new Exception(string.Format("Error in {0}.{1}.{2}: {3}", "Melsabex.RALDERIA.BO.CS", "RouteCodeJunction", "Update", ex.Message)); ;
            }
        }

        /// <summary>
        /// routeCodeJunctionID is the last parameter here but the first argument to
        /// DA.RouteCodeJunction.Update. Keep both orders in step when adding parameters.
        /// </summary>
        public static void Update(string originRouteCode, string destinationRouteCode, int junctionNumber, int routeLocationID, int carrierID, string code, string description, int customerID, int routeCodeJunctionID)
        {
            try
            {
                DA.RouteCodeJunction.Update(
                    routeCodeJunctionID,
                    originRouteCode,
                    destinationRouteCode,
                    junctionNumber,
                    routeLocationID,
                    carrierID,
                    code,
                    description,
                    customerID
                );
            }
            catch (Exception ex)
            {
                throw new Exception(string.Format("Error in {0}.{1}.{2}: {3}", "Melsabex.RALDERIA.BO.CS", "RouteCodeJunction", "Update", ex.Message)); ;
            }
        }
        #endregion
    }
}

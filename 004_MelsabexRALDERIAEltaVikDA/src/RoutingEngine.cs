/*
 * Each method puts its arguments into a fresh Hashtable keyed by parameter name and hands it to
 * SqlData. Reads return the open reader from GetDataReader, and inserts unbox the "@RETURN_VALUE"
 * entry of the table that RunSql returns. A skeleton is written by InsertRouteSkeleton and its
 * legs by InsertRouteSkeletonLeg under the same skeletonID. Both can be read back by ID, and an
 * end effective date is later set on a skeleton by RouteSkeletonUpdateEndEffectiveDate.
 */
using System;
using System.Collections;
using System.Data;
using System.Data.SqlClient;
using System.Web;
using Melsabex.Library;
using Melsabex.Transactions;
using Melsabex.Data;


namespace Melsabex.RALDERIA.EltaVik.DA
{
   /// <summary>
   /// Data access for route skeletons and their legs; every method calls a stored procedure on the
   /// "RALDERIA" connection and holds no state.
   /// </summary>
   public class RoutingEngine
   {
       /// <summary>
       /// Filters skeletons by customer, origin and destination, an active flag and a user, through
       /// one procedure; FetchUserRoutes below filters by the user alone.
       /// </summary>
       public static System.Data.IDataReader SearchRoutes(int customerID
                                       , int originLocationID
                                       , int destinationLocationID
                                       , bool activeOnly
                                       , int userID)
       {   
           // Hashtable keeps no insertion order, so the order of the Add calls below carries no
           // meaning; adding the same key twice would make Add throw ArgumentException.
           Hashtable cdHashtable = new Hashtable();
           
           cdHashtable.Add("@CustomerID", customerID);
           // Only the origin and destination IDs go through ToDBNull with 0; customerID,
           // activeOnly and userID reach the procedure exactly as given.
           cdHashtable.Add("@OriginLocationID", originLocationID.ToDBNull<int>(0));
           cdHashtable.Add("@DestinationLocationID", destinationLocationID.ToDBNull<int>(0));
           cdHashtable.Add("@ActiveOnly", activeOnly);
           cdHashtable.Add("@UserID", userID);
           // The reader comes back open and goes straight to the caller, who must close or dispose
           // it.
           return SqlData.GetDataReader("RALDERIA",
                                       "[route].[spFetchRouteSkeletons]", cdHashtable,
                                        System.Data.CommandType.StoredProcedure);
       }

       /// <summary>
       /// One parameter only, so every skeleton returned depends solely on what the procedure links
       /// to this user.
       /// </summary>
       public static System.Data.IDataReader FetchUserRoutes(int userID)
       {
           Hashtable cdHashtable = new Hashtable();
          
           cdHashtable.Add("@UserID", userID);
           return SqlData.GetDataReader("RALDERIA",
                                       "[route].[spFetchRouteSkeletonsByUserID]", cdHashtable,
                                        System.Data.CommandType.StoredProcedure);
       }
     
   

       /// <summary>
       /// Looks up a single leg by its own ID, where SkeletonLegsFetchBySkeletonID reads all legs
       /// of a skeleton.
       /// </summary>
       public static System.Data.IDataReader FetchSkeletonLegDetails(int skeletonLegID)
       {
           Hashtable cdHashtable = new Hashtable();
           cdHashtable.Add("@SkeletonLegID", skeletonLegID);
           return Melsabex.Data.SqlData.GetDataReader("RALDERIA", "[route].[spSkeletonLegFetchByID]", cdHashtable, System.Data.CommandType.StoredProcedure);
           
       }

       /// <summary>
       /// Reads the legs stored under one skeleton, the same key that InsertRouteSkeletonLeg writes
       /// them under.
       /// </summary>
       public static System.Data.IDataReader SkeletonLegsFetchBySkeletonID(int skeletonID)
       {
           Hashtable cdHashtable = new Hashtable();
           cdHashtable.Add("@SkeletonID", skeletonID);
           return Melsabex.Data.SqlData.GetDataReader("RALDERIA", "[route].[spSkeletonLegsFetchBySkeletonID]", cdHashtable, System.Data.CommandType.StoredProcedure);

       }

       public static System.Data.IDataReader FetchSkeletonDetails(int routeSkeletonID)
       {
           Hashtable cdHashtable = new Hashtable();
           cdHashtable.Add("@SkeletonID", routeSkeletonID);
           return Melsabex.Data.SqlData.GetDataReader("RALDERIA", "[route].[spSkeletonFetchByID]", cdHashtable, System.Data.CommandType.StoredProcedure);
       }

       /// <summary>
       /// No argument goes through ToDBNull here, so a 0 location ID is sent as 0, and a null
       /// routeCode is stored in the table as a null value.
       /// </summary>
       public static int InsertRouteSkeleton( int originLocationID
                                           , int destinationLocationID
                                           , DateTime beginEffectiveDate
                                           , bool calculatePlannedDeviations
                                           , int createdByUserID
                                           , int customerID
                                           , string routeCode
                                           , int skeletonTypeID
                                           , double totalEstimatedDays
                                      )
       {
           Hashtable cdHashtable = new Hashtable();

           cdHashtable.Add("@OriginLocationID", originLocationID);
           cdHashtable.Add("@DestinationLocationID", destinationLocationID);
           cdHashtable.Add("@BeginEffectiveDate", beginEffectiveDate);
           cdHashtable.Add("@CalculatePlannedDeviations", calculatePlannedDeviations);
           cdHashtable.Add("@CreatedByUserID", createdByUserID);
           cdHashtable.Add("@CustomerID", customerID);
           cdHashtable.Add("@RouteCode", routeCode);
           cdHashtable.Add("@SkeletonTypeID", skeletonTypeID);
           cdHashtable.Add("@TotalEstimatedDays", totalEstimatedDays);
           Hashtable cdOutputs =   Melsabex.Data.SqlData.RunSql("RALDERIA", "[route].[spSkeletonInsert]", cdHashtable, System.Data.CommandType.StoredProcedure);
	       // The unboxing cast throws NullReferenceException if the entry is missing or null, and
	       // InvalidCastException if it holds anything but a boxed int.
	       return (int)cdOutputs["@RETURN_VALUE"];
       }

       /// <summary>
       /// Declared to return object although it returns the GetDataReader result, so callers must
       /// cast to IDataReader before reading; FetchSkeletonLegTypes does the same for leg types.
       /// </summary>
       public static object FetchSkeletonTypes(int customerID)
       {
           Hashtable cdHashtable = new Hashtable();
           cdHashtable.Add("@CustomerID", customerID);
           return Melsabex.Data.SqlData.GetDataReader("RALDERIA", "[route].[spSkeletonTypesFetchByCustomerID]", cdHashtable, System.Data.CommandType.StoredProcedure);
       }
       
       public static object FetchSkeletonLegTypes(int customerID)
       {
           Hashtable cdHashtable = new Hashtable();
           cdHashtable.Add("@CustomerID", customerID);
           return Melsabex.Data.SqlData.GetDataReader("RALDERIA", "[route].[spSkeletonLegTypesFetchByCustomerID]", cdHashtable, System.Data.CommandType.StoredProcedure);
       }

       /// <summary>
       /// The leg is tied to its skeleton only by skeletonID, so the skeleton is inserted first and
       /// its ID is then passed to each leg.
       /// </summary>
       public static int InsertRouteSkeletonLeg(int skeletonID
                                           , int originLocationID
                                           , int destinationLocationID
                                           , int carrierID
                                           , double estimatedTransitDays
                                           , double originDwellDays
                                           , double originDwellDaysAdjustment
                                           , int skeletonLegTypeID
                                           , int transporationModeID
                                           , int legNumber
                                      )
       {
           Hashtable cdHashtable = new Hashtable();

           cdHashtable.Add("@SkeletonID", skeletonID);
           cdHashtable.Add("@OriginLocationID", originLocationID);
           cdHashtable.Add("@DestinationLocationID", destinationLocationID);
           // carrierID, skeletonLegTypeID and legNumber go through ToDBNull with 0, while the
           // location, mode and day values are sent unchanged.
           cdHashtable.Add("@CarrierID", carrierID.ToDBNull<int>(0));
           cdHashtable.Add("@EstimatedTransitDays", estimatedTransitDays);
           cdHashtable.Add("@OriginDwellDays", originDwellDays);
           cdHashtable.Add("@OriginDwellDaysAdjustment", originDwellDaysAdjustment);
           cdHashtable.Add("@SkeletonLegTypeID", skeletonLegTypeID.ToDBNull<int>(0));
           cdHashtable.Add("@TransportationModeID", transporationModeID);
           cdHashtable.Add("@LegNumber", legNumber.ToDBNull<int>(0));
           Hashtable cdOutputs =   Melsabex.Data.SqlData.RunSql("RALDERIA", "[route].[spSkeletonLegInsert]", cdHashtable, System.Data.CommandType.StoredProcedure);
	       return (int)cdOutputs["@RETURN_VALUE"];
       }

       /// <summary>
       /// Unlike SearchRoutes, origin and destination are not passed through ToDBNull here, so the
       /// procedure receives the raw ints.
       /// </summary>
       public static System.Data.IDataReader FetchSkeletonDetails(int customerID
           , int originLocationID
           , int destinationLocationID)
       {
           Hashtable cdHashtable = new Hashtable();
           cdHashtable.Add("@CustomerID", customerID);
           cdHashtable.Add("@OriginLocationID", originLocationID);
           cdHashtable.Add("@DestinationLocationID", destinationLocationID);
           
           return Melsabex.Data.SqlData.GetDataReader("RALDERIA", "[route].[spSkeletonFetchCurrentByCustomerIDOriginLocationID]", cdHashtable, System.Data.CommandType.StoredProcedure);
       }


       /// <summary>
       /// Returns nothing to its caller; any rows or return value from the procedure are dropped
       /// when the reader is closed.
       /// </summary>
       public static void  RouteSkeletonUpdateEndEffectiveDate(DateTime endEffectiveDate, int endUserID, int skeletonID)
       {
           Hashtable cdHashtable = new Hashtable();
           cdHashtable.Add("@EndEffectiveDate", endEffectiveDate);
           cdHashtable.Add("@EndUserID", endUserID);
           cdHashtable.Add("@SkeletonID", skeletonID);
           // The update runs through GetDataReader, and the reader it returns is closed at once
           // to release the connection.
           Melsabex.Data.SqlData.GetDataReader("RALDERIA", "[route].[spSkeletonUpdateEndEffectiveDate]", cdHashtable, System.Data.CommandType.StoredProcedure).Close();
       }
   }
}

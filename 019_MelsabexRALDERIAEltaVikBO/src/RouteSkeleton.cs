/*
 * Models a route skeleton, a template between an origin and a destination location for a customer,
 * and loads, searches, inserts and end-dates it through static RoutingEngine calls that return an
 * IDataReader or an ID. A skeleton is insert-only: Save inserts when SkeletonID is 0 and throws
 * otherwise, and a change is made by ending an old skeleton and inserting a new one in one TxScope
 * through Save(int). Its legs load lazily by SkeletonID in GetSkeletonLegs, which builds
 * RouteSkeletonLeg objects with their full constructor. SkeletonID 0 means not stored, both for
 * new instances and for lookups that found no row.
 */
using System;
using System.Collections.Generic;
using System.Data;
using Melsabex.Library;
using Melsabex.RALDERIA.EltaVik.DA;
using Melsabex.Transactions;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    public class RouteSkeleton
    {
        #region Properties

        /// <summary>
        /// Backs the read-only CreateDate. It is set only by the loading constructors and
        /// SearchRoutes, so a skeleton built in memory reports DateTime.MinValue.
        /// </summary>
        private DateTime mCreateDate;

        public int SkeletonID
        { get; private set; }

        public int CustomerID
        { get; set; }

        public int SkeletonTypeID
        { get; set; }

        //FetchBy only
        public string SkeletonTypeDisplay { get; set; }

        public int OriginLocationID
        { get; set; }

        public string OriginLocationName
        { get; private set; }

        public int DestinationLocationID
        { get; set; }

        public string DestinationLocationName
        { get; private set; }

        public string RouteCode
        { get; set; }

        public DateTime BeginEffectiveDate
        { get; set; }

        public DateTime EndEffectiveDate
        { get; set; }

        public int CreatedByUserID
        { get; set; }

        public int EndEffectiveUserID
        { get; set; }

        /// <summary>
        /// Filled only from fdTotalEstimatedDays in loaded rows, where the float column is widened
        /// to double. A newly inserted instance keeps 0.
        /// </summary>
        public double TotalEstimatedDays
        { get; private set; }

        public bool CalculatePlannedDeviations
        { get; set; }

        public DateTime CreateDate
        {
            get { return mCreateDate; }
        }

        #endregion

        #region Get SkeletonLegs

        /// <summary>
        /// Cache for GetSkeletonLegs, which stays null until the first load for a stored skeleton.
        /// </summary>
        private List<RouteSkeletonLeg> skeletonLegs;

        /// <summary>
        /// Loads the legs once and returns the same list object on every later call. Caller edits
        /// to the list change the cache, and legs added in the database afterwards are not seen by
        /// this instance. While SkeletonID is 0 or negative nothing is fetched, null is returned
        /// and the cache stays null, so a call made after the skeleton is saved will load. Rows are
        /// kept in the order the procedure returns them, with no sort by LegNumber here.
        /// </summary>
        public List<RouteSkeletonLeg> GetSkeletonLegs()
        {
            if (skeletonLegs == null)
            {
                if (0 < SkeletonID)
                {
                    skeletonLegs = new List<RouteSkeletonLeg>();

                    using (IDataReader reader = RoutingEngine.SkeletonLegsFetchBySkeletonID(SkeletonID))
                    {
                        while (reader.Read())
                        {
                            // Arguments follow the parameter order of the full RouteSkeletonLeg
                            // constructor, where the origin and destination IDs come before their
                            // names and the carrier comes before the create date. Reordering
                            // either side breaks the mapping silently, because several
                            // neighbouring arguments share a type.
                            skeletonLegs.Add(new RouteSkeletonLeg
                                    (
                                reader.ReplaceNull<int>("fdSkeletonLegID"),
                                reader.ReplaceNull<int>("fdSkeletonID"),
                                reader.ReplaceNull<int>("fdOriginID"),
                                reader.ReplaceNull<int>("fdDestinationID"),
                                reader.ReplaceNull<string>("fdOriginLocationName"),
                                reader.ReplaceNull<string>("fdDestinationLocationName"),
                                reader.ReplaceNull<int>("fdCarrierID"),
                                reader.ReplaceNull<string>("fdCarrierName"),
                                reader.ReplaceNull<DateTime>("fdCreateDate"),
                                reader.ReplaceNull<double>("fdEstimatedTransitDays"),
                                reader.ReplaceNull<int>("fdLegNumber"),
                                reader.ReplaceNull<double>("fdOriginDwellDays"),
                                reader.ReplaceNull<double>("fdOriginDwellDaysAdjustment"),
                                reader.ReplaceNull<string>("fdSkeletonLegType"),// fdSkeletonLegType
                                reader.ReplaceNull<int>("fdSkeletonLegTypeID"),// fdSkeletonLegTypeID
                                reader.ReplaceNull<int>("fdTransportationModeID"), // fdTransportationModeID
                                reader.ReplaceNull<string>("fdTransportationMode")// fdTransportationMode
                                ));
                        }
                    }
                }   
            }
            return skeletonLegs;   
        }    

        #endregion

        public RouteSkeleton()
        { }

        public RouteSkeleton(int routeSkeletonID)
        {
            // SkeletonID is reset to 0 before reading so that an unknown ID leaves 0, which
            // Save(int) checks to reject a bad replacement ID. Each row overwrites every field, so
            // with several rows the last one wins.
            SkeletonID = 0;
            using (IDataReader reader = RoutingEngine.FetchSkeletonDetails(routeSkeletonID))
            {
                while (reader.Read())
                {
                    this.SkeletonID = reader.ReplaceNull<int>("fdSkeletonID");
                    this.BeginEffectiveDate = reader.ReplaceNull<DateTime>("fdBeginEffectiveDate");
                    this.EndEffectiveDate = reader.ReplaceNull<DateTime>("fdEndEffectiveDate");
                    this.CreatedByUserID = reader.ReplaceNull<int>("fdCreatedByUserID");
                    this.OriginLocationID = reader.ReplaceNull<int>("fdOriginID");
                    this.DestinationLocationID = reader.ReplaceNull<int>("fdDestinationID");
                    this.OriginLocationName = reader.ReplaceNull<string>("fdOriginLocationName");
                    this.DestinationLocationName = reader.ReplaceNull<string>("fdDestinationLocationName");
                    this.SkeletonID = reader.ReplaceNull<int>("fdSkeletonID");
                    this.mCreateDate = reader.ReplaceNull<DateTime>("fdCreateDate");
                    this.CalculatePlannedDeviations = reader.ReplaceNull<bool>("fdCalculatePlannedDeviations");
                    this.RouteCode = reader.ReplaceNull<string>("fdRouteCode");
                    this.TotalEstimatedDays = reader.ReplaceNull<float>("fdTotalEstimatedDays");
                    this.SkeletonTypeID = reader.ReplaceNull<int>("fdSkeletonTypeID");
                    this.SkeletonTypeDisplay = reader.ReplaceNull<string>("fdSkeletonTypeDisplay");
                    this.CustomerID = reader.ReplaceNull<int>("fdCustomerID");
                }
            }
        }

        /// <summary>
        /// Finds a skeleton by customer, origin and destination. The three arguments are stored
        /// first and passed to the fetch. A matching row then overwrites them along with every
        /// other field. No row leaves them as given and SkeletonID at 0, so Save on the result
        /// would insert a new skeleton for that triple.
        /// </summary>
        public RouteSkeleton(int customerID, int originLocationID, int destinationLocationID)
        {
            this.CustomerID = customerID;
            this.OriginLocationID = originLocationID;
            this.DestinationLocationID = destinationLocationID;
            using (IDataReader reader = RoutingEngine.FetchSkeletonDetails(CustomerID, OriginLocationID, DestinationLocationID))
            {
                while (reader.Read())
                {
                    this.BeginEffectiveDate = reader.ReplaceNull<DateTime>("fdBeginEffectiveDate");
                    this.EndEffectiveDate = reader.ReplaceNull<DateTime>("fdEndEffectiveDate");
                    this.CreatedByUserID = reader.ReplaceNull<int>("fdCreatedByUserID");
                    this.OriginLocationID = reader.ReplaceNull<int>("fdOriginID");
                    this.DestinationLocationID = reader.ReplaceNull<int>("fdDestinationID");
                    this.OriginLocationName = reader.ReplaceNull<string>("fdOriginLocationName");
                    this.DestinationLocationName = reader.ReplaceNull<string>("fdDestinationLocationName");
                    this.SkeletonID = reader.ReplaceNull<int>("fdSkeletonID");
                    this.mCreateDate = reader.ReplaceNull<DateTime>("fdCreateDate");
                    this.CalculatePlannedDeviations = reader.ReplaceNull<bool>("fdCalculatePlannedDeviations");
                    this.RouteCode = reader.ReplaceNull<string>("fdRouteCode");
                    this.TotalEstimatedDays = reader.ReplaceNull<float>("fdTotalEstimatedDays");
                    this.SkeletonTypeID = reader.ReplaceNull<int>("fdSkeletonTypeID");
                    this.SkeletonTypeDisplay = reader.ReplaceNull<string>("fdSkeletonTypeDisplay");
                    this.CustomerID = reader.ReplaceNull<int>("fdCustomerID");
                }
            }


             
        }



        

        /// <summary>
        /// A stored skeleton, with a SkeletonID other than 0, is never updated. It can only be
        /// ended through UpdateEndEffectiveDate and replaced through Save(int).
        /// </summary>
        public void Save()
        {
            if (SkeletonID == 0)
            {
                this.Insert();
            }
            else
            {
                throw new Exception("Unable to Save an existing route skeleton, data model does not allow updates to persist integrity of legacy information for audit purposes");
            }
        }

        private void Insert()
        {
            ValidateInsert();

            // The ID returned by the procedure becomes SkeletonID, which turns later Save calls on
            // this instance into errors and lets GetSkeletonLegs load. EndEffectiveDate and
            // EndEffectiveUserID are not sent.
            SkeletonID = RoutingEngine.InsertRouteSkeleton(this.OriginLocationID, DestinationLocationID, BeginEffectiveDate, CalculatePlannedDeviations,
                CreatedByUserID, CustomerID, RouteCode, SkeletonTypeID, 0.0);
        }

        private void ValidateInsert()
        {
            if (SkeletonID > 0)
            {
                throw new ValidationException("Route Skeleton Object already exists, please create a new instance (SkeletonID>0) unable to INSERT");
            }


            string validationAction = "Insert";

            IsRequired(this.OriginLocationID, "OriginLocationID", validationAction);

            IsRequired(this.DestinationLocationID, "DestinationLocationID", validationAction);

            IsRequired(this.CreatedByUserID, "CreatedByUserID", validationAction);
        }

        /// <summary>
        /// Throws ValidationException naming the value when it is null, when a string is empty or
        /// whitespace after Trim, or when an int? or decimal? equals zero. Any other type passes
        /// once it is not null. For example, "  " as a string fails, while a decimal? of 0.5m
        /// passes.
        /// </summary>
        public void IsRequired<T>(T variableToCheck, string variableName, string action)
        {
            #region Error Hander Block
            if (variableToCheck == null)
            {
                throw new ValidationException(variableName + " Is Required");
            }

            Type type = typeof(T);
            if (type == typeof(string))
            {
                if ((variableToCheck as string).Trim().Equals(""))
                {
                    throw new ValidationException(variableName + " Is Required");
                }
            }

            if (type == typeof(int?))
            {
                if (((variableToCheck as int?) == 0))
                {
                    throw new ValidationException(variableName + " Is Required");
                }
            }
            if (type == typeof(decimal?))
            {
                if (((variableToCheck as decimal?) == 0.0m))
                {
                    throw new ValidationException(variableName + " Is Required");
                }
            }

            #endregion
        }


        /// <summary>
        /// Returns one RouteSkeleton per row, filled through the object initializer, which can
        /// reach the private setters and mCreateDate because it runs inside the class. These
        /// instances bypass the loading constructors, but their legs still load lazily by
        /// SkeletonID. activeOnly and userID go only to the procedure, with no filtering here. No
        /// rows give an empty list.
        /// </summary>
        public static List<RouteSkeleton> SearchRoutes(int customerID, int originLocationID, int destinationLocationID, bool activeOnly, int userID)
        {
            List<RouteSkeleton> skeletons = new List<RouteSkeleton>();
            using (IDataReader reader = RoutingEngine.SearchRoutes(customerID, originLocationID, destinationLocationID, activeOnly, userID))
            {
                while (reader.Read())
                {
                     skeletons.Add(new RouteSkeleton(){
                    BeginEffectiveDate = reader.ReplaceNull<DateTime>("fdBeginEffectiveDate"),
                    EndEffectiveDate = reader.ReplaceNull<DateTime>("fdEndEffectiveDate"),
                    CreatedByUserID = reader.ReplaceNull<int>("fdCreatedByUserID"),
                    OriginLocationID = reader.ReplaceNull<int>("fdOriginID"),
                    DestinationLocationID = reader.ReplaceNull<int>("fdDestinationID"),
                    OriginLocationName = reader.ReplaceNull<string>("fdOriginLocationName"),
                    DestinationLocationName = reader.ReplaceNull<string>("fdDestinationLocationName"),
                    SkeletonID = reader.ReplaceNull<int>("fdSkeletonID"),
                    mCreateDate = reader.ReplaceNull<DateTime>("fdCreateDate"),
                    CalculatePlannedDeviations = reader.ReplaceNull<bool>("fdCalculatePlannedDeviations"),
                    RouteCode = reader.ReplaceNull<string>("fdRouteCode"),
                    TotalEstimatedDays = reader.ReplaceNull<float>("fdTotalEstimatedDays"),
                    SkeletonTypeID = reader.ReplaceNull<int>("fdSkeletonTypeID"),
                    SkeletonTypeDisplay = reader.ReplaceNull<string>("fdSkeletonTypeDisplay")


                    });
                }
            }
            return skeletons;
                
        }

        /// <summary>
        /// Checks the ID and arguments, writes the end date through RoutingEngine, and only then
        /// copies the values to this instance. An exception from the procedure therefore leaves
        /// EndEffectiveDate and EndEffectiveUserID unchanged in memory.
        /// </summary>
        public void UpdateEndEffectiveDate(DateTime endEffectiveDate, int endUserID)
        {
            if (SkeletonID == 0)
            {
                throw new ValidationException("SkeletonID must be specified for deactivating a route");
            }

            IsRequired<DateTime>(endEffectiveDate, "endEffectiveDate", "update");
            IsRequired<int>(endUserID, "endUserID", "update");

            RoutingEngine.RouteSkeletonUpdateEndEffectiveDate(endEffectiveDate, endUserID, SkeletonID);
            this.EndEffectiveDate = endEffectiveDate;
            this.EndEffectiveUserID = endUserID;
            
        }





        /// <summary>
        /// Ends the replaced template one second before this one begins, then inserts this one. For
        /// example, a begin date of 1 March 00:00:00 ends the old one on 28 or 29 February at
        /// 23:59:59. Both steps run in one transaction, so a failed insert leaves the old template
        /// open. A replacement ID of 0 means plain insert.
        /// </summary>
        public void Save(int skeletonIDToReplace)
        {
            using (TxScope txScope = new TxScope())
            {
                if (skeletonIDToReplace != 0)
                {
                    // The replaced skeleton is loaded first so that an unknown ID is caught before
                    // anything is written. The ID constructor leaves SkeletonID at 0 in that case.
                    RouteSkeleton skeletonToReplace = new RouteSkeleton(skeletonIDToReplace);
                    if (skeletonToReplace.SkeletonID == 0)
                    {
                        throw new Exception("ID of existing route to replace is invalid.");
                    }
                    // The end is recorded under this skeleton's CreatedByUserID.
                    skeletonToReplace.UpdateEndEffectiveDate(this.BeginEffectiveDate.AddSeconds(-1.0), this.CreatedByUserID);
                }

                // If this instance already has a SkeletonID, Save throws here after the old end
                // date has been written, and Complete below is skipped.
                Save();
                txScope.Complete();
            }
        }
    }
}

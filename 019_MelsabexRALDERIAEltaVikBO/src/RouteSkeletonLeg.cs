/*
 * Models one leg of a route skeleton: an origin, a destination, a carrier, transit and dwell days,
 * a leg type and a transportation mode, plus display names that only loading fills. A leg is built
 * from the database by ID, from an already read row through the long constructor that
 * RouteSkeleton.GetSkeletonLegs uses, or from property assignments before Save. Save inserts the
 * leg through RoutingEngine and keeps the returned SkeletonLegID. Like its skeleton, a leg is
 * insert-only.
 */
using System;
using Melsabex.RALDERIA.EltaVik.DA;
using System.Data;
using Melsabex.Library;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    public class RouteSkeletonLeg
    {
        #region Properties

        private DateTime mCreateDate;

        /// <summary>
        /// The protected setter lets derived classes assign the key. 0 marks an unstored leg, which
        /// is the only state in which Save inserts.
        /// </summary>
        public int SkeletonLegID
        { get; protected set; }

        public int SkeletonID
        { get; set; } 
        
        public int LegNumber 
        { get; set; }
        
        public int TransportationModeID 
        { get; set; }

        /// <summary>
        /// Display values like this one are filled only by the two constructors that take stored
        /// data. Save neither sends nor refreshes them.
        /// </summary>
        public string TransportationModeDisplay
        { get; private set; }

        public int SkeletonLegTypeID
        { get; set; }

        public string SkeletonLegTypeDisplay
        { get; private set; }       
        
        public int OriginLocationID 
        { get; set; }

        public string OriginLocationName
        { get; private set; }            

        public int DestinationLocationID 
        { get; set; }

        public string DestinationLocationName
        { get; private set; }        

        public double EstimatedTransitDays 
        { get; set; }
        
        public int CarrierID
        { get; set; }

        public string CarrierName
        { get; private set; }   
     
        public double OriginDwellDays 
        { get; set; }
        
        public double OriginDwellDaysAdjustment 
        { get; set; }



        /// <summary>
        /// Read-only. A leg built with the default constructor reports DateTime.MinValue because
        /// mCreateDate is not assigned anywhere else.
        /// </summary>
        public DateTime CreateDate
        {
            get { return mCreateDate; }
        }

        #endregion

        public RouteSkeletonLeg() { }

        public RouteSkeletonLeg(int skeletonLegID)
            : this()
        {
            // The key is set before the read, so an unknown ID leaves SkeletonLegID non-zero with
            // all other fields at their defaults. Save on that instance then throws instead of
            // inserting.
            this.SkeletonLegID = skeletonLegID;
            using (IDataReader reader = RoutingEngine.FetchSkeletonLegDetails(skeletonLegID))
            {
                while (reader.Read())
                {
                   
                    SkeletonID = reader.ReplaceNull<int>("fdSkeletonID");
                   
                    OriginLocationName = reader.ReplaceNull<string>("fdOriginLocationName");
                   
                    CarrierID = reader.ReplaceNull<int>("fdCarrierID");
                    
                    CarrierName = reader.ReplaceNull<string>("fdCarrierName");
                    
                    mCreateDate = reader.ReplaceNull<DateTime>("fdCreateDate");
                   
                    DestinationLocationID = reader.ReplaceNull<int>("fdDestinationID");
                    
                    DestinationLocationName = reader.ReplaceNull<string>("fdDestinationLocationName");
                    
                    EstimatedTransitDays = reader.ReplaceNull<double>("fdEstimatedTransitDays");
                    
                    LegNumber = reader.ReplaceNull<int>("fdLegNumber");
                    
                    OriginDwellDays = reader.ReplaceNull<double>("fdOriginDwellDays");
                    
                    OriginDwellDaysAdjustment = reader.ReplaceNull<double>("fdOriginDwellDaysAdjustment");
                    
                    // This fetch names the origin column fdOriginLocationID, while the skeleton's
                    // leg list reads fdOriginID. Each name must match its own procedure.
                    OriginLocationID = reader.ReplaceNull<int>("fdOriginLocationID");
                    
                    SkeletonLegTypeDisplay = reader.ReplaceNull<string>("fdSkeletonLegType");
                    
                    SkeletonLegTypeID = reader.ReplaceNull<int>("fdSkeletonLegTypeID");
                    
                    TransportationModeID = reader.ReplaceNull<int>("fdTransportationModeID");
                    
                    TransportationModeDisplay = reader.ReplaceNull<string>("fdTransportationMode");
                }
            }
        }




        /// <summary>
        /// Copies the arguments without any database access. The origin and destination IDs come
        /// before their names. SkeletonLegID is taken as given, so passing 0 yields a leg that Save
        /// can insert.
        /// </summary>
        public RouteSkeletonLeg(int skeletonLegID, int skeletonID, int originLocationID, int destinationLocationID, string origLocationName, string destLocationName,
                                 int carrierID, string carrierName, DateTime createDate, double estimatedTransitDays, int legNumber, double originDwellDays, double originDwellDaysAdjustment, string skeletonLegTypeDisplay,
                                 int skeletonLegTypeID, int transporationModeID, string transportationModeDisplay)
            : this()
        {
            this.SkeletonLegID = skeletonLegID;
            this.SkeletonID = skeletonID;

            this.OriginLocationID = originLocationID;
            this.DestinationLocationID = destinationLocationID;
            this.OriginLocationName = origLocationName;

            this.CarrierID = carrierID;
            this.CarrierName = carrierName;
            this.mCreateDate = createDate;
            this.DestinationLocationName = destLocationName;
            this.EstimatedTransitDays = estimatedTransitDays;
            this.LegNumber = legNumber;
            this.OriginDwellDays = originDwellDays;
            this.OriginDwellDaysAdjustment = originDwellDaysAdjustment;
            this.SkeletonLegTypeDisplay = skeletonLegTypeDisplay;
            this.SkeletonLegTypeID = skeletonLegTypeID;
            this.TransportationModeID = transporationModeID;
            this.TransportationModeDisplay = transportationModeDisplay;
            
        }

        /// <summary>
        /// Validates, then inserts and stores the returned key, so a second Save on the same
        /// instance throws ValidationException. CarrierID, the dwell values, the leg type and the
        /// leg number are sent but not validated.
        /// </summary>
        public void Save()
        {
            if (this.SkeletonLegID == 0)
            {
                this.ValidateInsert();
                // The argument order here differs from the long constructor: the carrier and day
                // values come before the leg type, the mode and the leg number.
                this.SkeletonLegID = 
                    RoutingEngine.InsertRouteSkeletonLeg(this.SkeletonID, this.OriginLocationID,this.DestinationLocationID, this.CarrierID,
                this.EstimatedTransitDays, this.OriginDwellDays, this.OriginDwellDaysAdjustment, this.SkeletonLegTypeID,
                this.TransportationModeID, this.LegNumber);
                
            }
            else
            {
                throw new ValidationException("SkeletonLeg already exists, please create a new instance of the object before attempting to Insert");
            }

        }

        /// <summary>
        /// Every check goes through the static IsRequired, which applies the same rules as
        /// RouteSkeleton.IsRequired without the action argument.
        /// </summary>
        private void ValidateInsert()
        {
            RouteSkeletonLeg.IsRequired(this.OriginLocationID, "OriginLocationID");
            RouteSkeletonLeg.IsRequired(this.DestinationLocationID, "DestinationLocationID");
            RouteSkeletonLeg.IsRequired(this.SkeletonID, "SkeletonID");
            RouteSkeletonLeg.IsRequired(this.EstimatedTransitDays, "EstimatedTransitDays");
            RouteSkeletonLeg.IsRequired(this.TransportationModeID, "TransportationModeID");
        }

        /// <summary>
        /// Throws ValidationException when the value is null, is a string that trims to empty, or
        /// is an int? or decimal? equal to zero. Other types are accepted once they are not null.
        /// Because it is static, it can check values before any leg instance exists.
        /// </summary>
        public static void IsRequired<T>(T variableToCheck, string variableName)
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

        
    }
}

using System;
using System.Linq;

namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    /// <summary>
    /// A vehicle's stay on one load: its arrival and departure times and validation flags, its
    /// origin and destination, and the pair of vehicle events that open and close the stay. LoadID
    /// and LoadVehicleID are read-only and are set through the Set methods.
    /// </summary>
    public class LoadVehicle
    {
        #region Members
        protected int m_intLoadID;
        protected int m_intLoadVehicleID;
        protected int m_intVehicleID;
        /// <summary>
        /// Private rather than protected, so neither copy routine can reach it through the field.
        /// Neither the copy constructor nor createFromBase carries it over.
        /// </summary>
        private int m_intCurrentInspectionCondition;
        protected DateTime m_dtmActualArrival;
        protected DateTime m_dtmActualDeparture;
        protected bool m_blnArrivalIsValidated;
        protected bool m_blnDepartureIsValidated;
        protected bool m_blnAddToLoadValidated;
        /// <summary>
        /// Private, and not copied by the copy constructor; createFromBase does copy it through its
        /// property.
        /// </summary>
        private string m_strTripNumber;
        protected int m_intDestinationLocationID;
        protected int m_intOriginLocationID;
        protected string m_strOriginLocationName;
        protected string m_strDestinationLocationName;
        protected int m_intShift;
        protected DateTime m_dtmEstimatedArrival;
        protected DateTime m_dtmEstimatedDeparture;
        protected DateTime m_dtmWorkDate;
        protected DateTime m_dtmEventDate;
        protected string m_strOperator;
        protected string m_strBayLocation;
        protected string m_strDriver;
        protected string m_strComments;
        protected string m_strUnitPosition;
        protected DateTime m_dtmBeginDate;
        protected DateTime m_dtmEndDate;
        protected int m_intDealerID;
        protected string m_strRoute;
        protected int m_intStatusID;
        protected int m_intRouteID;
        protected bool m_blnIgnoreHolds;
        protected int m_intBeginVehicleEventID;
        protected int m_intEndVehicleEventID;
        #endregion

        #region Properties

        /// <summary>
        /// Parent Load to which this load vehicle item refers
        /// </summary>
        public int LoadID
        {
            // Stays 0 until SetLoadID is called or createFromBase copies it.
            get
            {
                return m_intLoadID;
            }
        }

        /// <summary>
        /// Primary key for database table load vehicle
        /// </summary>
        public int LoadVehicleID
        {
            // Stays 0 until SetLoadVehicleID is called after insert, or until createFromBase
            // copies it.
            get
            {
                return m_intLoadVehicleID;
            }
        }

        /// <summary>
        /// VehicleID which is related to a vehicle inside the load
        /// </summary>
        public int VehicleID
        {
            get
            {
                return m_intVehicleID;
            }

            set
            {
                m_intVehicleID = value;
            }
        }

        /// <summary>
        /// Unit's current inspection condition
        /// </summary>
        public int CurrentInspectionCondition
        {
            get
            {
                return m_intCurrentInspectionCondition;
            }

            set
            {
                m_intCurrentInspectionCondition = value;
            }
        }

        /// <summary>
        /// Date and time the unit was signed onto this load.
        /// </summary>
        public DateTime ActualArrivalDate
        {
            // All dates here are non-nullable, so an unset date is DateTime.MinValue; PODDate is
            // the only nullable one.
            get
            {
                return m_dtmActualArrival;
            }

            set
            {
                m_dtmActualArrival = value;
            }
        }

        /// <summary>
        /// Load departure date
        /// </summary>
        public DateTime ActualDepartureDate
        {
            get
            {
                return m_dtmActualDeparture;
            }

            set
            {
                m_dtmActualDeparture = value;
            }
        }

        /// <summary>
        /// For studies conducted by Melsabex, this flag would indicate the arrival event was validated
        /// </summary>
        public bool ArrivalIsValidated
        {
            get
            {
                return m_blnArrivalIsValidated;
            }

            set
            {
                m_blnArrivalIsValidated = value;
            }
        }

        /// <summary>
        /// For studies conducted by Melsabex, this flag would indicate the departure event was validated
        /// </summary>
        public bool DepartureIsValidated
        {
            get
            {
                return m_blnDepartureIsValidated;
            }

            set
            {
                m_blnDepartureIsValidated = value;
            }
        }

        public bool AddToLoadValidated
        {
            get
            {
                return m_blnAddToLoadValidated;
            }

            set
            {
                m_blnAddToLoadValidated = value;
            }
        }

        /// <summary>
        /// Carrier arrive trip number of the vehicle
        /// </summary>
        public string TripNumber
        {
            get
            {
                return m_strTripNumber;
            }

            set
            {
                m_strTripNumber = value;
            }
        }

        /// <summary>
        /// The database key for the location ID which is the destination for this load
        /// </summary>
        public int DestinationLocationID
        {
            get
            {
                return m_intDestinationLocationID;
            }

            set
            {
                m_intDestinationLocationID = value;
            }
        }

        /// <summary>
        /// The database key for the location ID which is the origin for this load
        /// </summary>
        public int OriginLocationID
        {
            get
            {
                return m_intOriginLocationID;
            }

            set
            {
                m_intOriginLocationID = value;
            }
        }

        /// <summary>
        /// The name of the origin location within the CustomerLocation table
        /// </summary>
        public string OriginLocationName
        {
            get
            {
                return m_strOriginLocationName;
            }

            set
            {
                m_strOriginLocationName = value;
            }
        }

        /// <summary>
        /// The name of the destination location within the CustomerLocation table
        /// </summary>
        public string DestinationLocationName
        {
            get
            {
                return m_strDestinationLocationName;
            }

            set
            {
                m_strDestinationLocationName = value;
            }
        }

        /// <summary>
        /// Integer value for the shift
        /// </summary>
        public int Shift
        {
            get
            {
                return m_intShift;
            }

            set
            {
                m_intShift = value;
            }
        }

        /// <summary>
        /// Estimated arrival date and time at destination.
        /// This value will be used mostly for Lorneren OnTime calculations.
        /// </summary>
        public DateTime EstimatedArrivalDate
        {
            get
            {
                return m_dtmEstimatedArrival;
            }

            set
            {
                m_dtmEstimatedArrival = value;
            }
        }

        /// <summary>
        /// Estimated departure date and time from the origin
        /// </summary>
        public DateTime EstimatedDepartureDate
        {
            get
            {
                return m_dtmEstimatedDeparture;
            }

            set
            {
                m_dtmEstimatedDeparture = value;
            }
        }

        /// <summary>
        /// Date when this event should show in security unit tracking 
        /// based on the workday calculation
        /// </summary>
        public DateTime WorkDate
        {
            get
            {
                return m_dtmWorkDate;
            }

            set
            {
                m_dtmWorkDate = value;
            }
        }

        /// <summary>
        /// Date and time assigned in the source data
        /// </summary>
        public DateTime EventDate
        {
            get
            {
                return m_dtmEventDate;
            }

            set
            {
                m_dtmEventDate = value;
            }
        }

        /// <summary>
        /// EltaVik user name of party responsible for imported operation transaction
        /// </summary>
        public string Operator
        {
            get
            {
                return m_strOperator;
            }

            set
            {
                m_strOperator = value;
            }
        }

        /// <summary>
        /// Supplemental source data representing a bay location 
        /// identified in the source transaction
        /// </summary>
        public string BayLocation
        {
            get
            {
                return m_strBayLocation;
            }

            set
            {
                m_strBayLocation = value;
            }
        }

        /// <summary>
        /// Supplemental source data representing the driver identified in the source transaction
        /// </summary>
        public string Driver
        {
            get
            {
                return m_strDriver;
            }

            set
            {
                m_strDriver = value;
            }
        }

        /// <summary>
        /// Supplemental source data for comments posted on the unit
        /// </summary>
        public string Comments
        {
            get
            {
                return m_strComments;
            }

            set
            {
                m_strComments = value;
            }
        }

        /// <summary>
        /// Supplemental source data identified from the source transaction
        /// </summary>
        public string UnitPosition
        {
            get
            {
                return m_strUnitPosition;
            }

            set
            {
                m_strUnitPosition = value;
            }
        }

        /// <summary>
        /// Begin date of the vehicle on this load
        /// </summary>
        public DateTime BeginDate
        {
            get
            {
                return m_dtmBeginDate;
            }

            set
            {
                m_dtmBeginDate = value;
            }
        }

        /// <summary>
        /// End date of the vehicle on this load
        /// </summary>
        public DateTime EndDate
        {
            get
            {
                return m_dtmEndDate;
            }

            set
            {
                m_dtmEndDate = value;
            }
        }

        /// <summary>
        /// Value assigned by customer to identify a dealer that takes delivery of a vehicle
        /// </summary>
        public int DealerID
        {
            get
            {
                return m_intDealerID;
            }

            set
            {
                m_intDealerID = value;
            }
        }

        /// <summary>
        /// Text value supplied by customer to identify the route operation.
        /// </summary>
        public string Route
        {
            get
            {
                return m_strRoute;
            }

            set
            {
                m_strRoute = value;
            }
        }

        /// <summary>
        /// Status unit is in the transport operational cycle.
        /// </summary>
        public int StatusID
        {
            get
            {
                return m_intStatusID;
            }

            set
            {
                m_intStatusID = value;
            }
        }

        /// <summary>
        /// Where applicable, external customer driver routes reference ID
        /// </summary>
        public int RouteID
        {
            get
            {
                return m_intRouteID;
            }

            set
            {
                m_intRouteID = value;
            }
        }

        /// <summary>
        /// Flag to indicate that holds are ignored for this vehicle
        /// </summary>
        public bool IgnoreHolds
        {
            get
            {
                return m_blnIgnoreHolds;
            }

            set
            {
                m_blnIgnoreHolds = value;
            }
        }

        /// <summary>
        /// Foreign key onto this load vehicle record associated with the 
        /// VehicleLog database record identified as the initial ARRIVE event
        /// with the which we will associate the later DEPART event.
        /// </summary>
        public int BeginVehicleEventID
        {
            // Pairs with EndVehicleEventID: the begin event is normally the arrive event and the
            // end event the depart event. A value of 0 means no event is linked.
            get
            {
                return m_intBeginVehicleEventID;
            }

            set
            {
                m_intBeginVehicleEventID = value;
            }
        }

        /// <summary>
        /// Foreign key onto this load vehicle record associated
        /// with the VehicleLog database record identified as the second portion of the
        /// transport events, normally as the DEPART event.
        /// </summary>
        public int EndVehicleEventID
        {
            get
            {
                return m_intEndVehicleEventID;
            }

            set
            {
                m_intEndVehicleEventID = value;
            }
        }

        /// <summary>
        /// Used to tie a specific load vehicle to the VIN number that was on it when it came in.
        /// </summary>
        public int IDMVINHistoryID { get; set; }
        #endregion

        #region Construction
        /// <summary>
        /// Leaves every field at its default, so IDs are 0 and dates are DateTime.MinValue.
        /// </summary>
        public LoadVehicle()
        {

        }
        #endregion
        #region Methods

        /// <summary>
        /// Method to use in the validation pipeline.  Creates a deep
        /// copy of the original record for comparions from the 
        /// original.
        /// </summary>
        /// <param name="lvSrc">BusinessEntity from which the copy will be made.</param>
        public LoadVehicle(LoadVehicle lvSrc)
        {
            // The copy leaves LoadID, LoadVehicleID, TripNumber, AddToLoadValidated,
            // CurrentInspectionCondition and PODDate at their defaults. A copy is therefore never
            // tied to a stored row until its keys are set. All other fields are value types or
            // strings, so later changes to the source do not affect the copy.
            this.m_intVehicleID = lvSrc.m_intVehicleID;
            this.m_dtmActualArrival = lvSrc.m_dtmActualArrival;
            this.m_dtmActualDeparture = lvSrc.m_dtmActualDeparture;
            this.m_blnArrivalIsValidated = lvSrc.m_blnArrivalIsValidated;
            this.m_blnDepartureIsValidated = lvSrc.m_blnDepartureIsValidated;
            this.m_intDestinationLocationID = lvSrc.m_intDestinationLocationID;
            this.m_intOriginLocationID = lvSrc.m_intOriginLocationID;
            this.m_intShift = lvSrc.m_intShift;
            this.m_dtmEstimatedArrival = lvSrc.m_dtmEstimatedArrival;
            this.m_dtmEstimatedDeparture = lvSrc.m_dtmEstimatedDeparture;
            this.m_dtmWorkDate = lvSrc.m_dtmWorkDate;
            this.m_dtmEventDate = lvSrc.m_dtmEventDate;
            this.m_strOperator = lvSrc.m_strOperator;
            this.m_strBayLocation = lvSrc.m_strBayLocation;
            this.m_strDriver = lvSrc.m_strDriver;
            this.m_strComments = lvSrc.m_strComments;
            this.m_strUnitPosition = lvSrc.m_strUnitPosition;
            this.m_dtmBeginDate = lvSrc.m_dtmBeginDate;
            this.m_dtmEndDate = lvSrc.m_dtmEndDate;
            this.m_intDealerID = lvSrc.m_intDealerID;
            this.m_strRoute = lvSrc.m_strRoute;
            this.m_intStatusID = lvSrc.m_intStatusID;
            this.m_intRouteID = lvSrc.m_intRouteID;
            this.m_blnIgnoreHolds = lvSrc.m_blnIgnoreHolds;
            this.m_intBeginVehicleEventID = lvSrc.m_intBeginVehicleEventID;
            this.m_intEndVehicleEventID = lvSrc.m_intEndVehicleEventID;
            this.m_strOriginLocationName = lvSrc.m_strOriginLocationName;
            this.m_strDestinationLocationName = lvSrc.m_strDestinationLocationName;
            // The property copy relies on IDMVINHistoryID being an auto-property of type int.
            this.IDMVINHistoryID = lvSrc.IDMVINHistoryID;
        }

        /// <summary>
        /// Set after the database insert returns the new key.
        /// </summary>
        public void SetLoadVehicleID(int intLoadVehicleID)
        {
            m_intLoadVehicleID = intLoadVehicleID;
        }

        /// <summary>
        /// Attaches this vehicle to its parent load once the load's key is known.
        /// </summary>
        public void SetLoadID(int intLoadID)
        {
            m_intLoadID = intLoadID;
        }

        /// <summary>
        /// Method for cloning a record object from a base class record object
        /// </summary>
        /// <param name="objLV"></param>
        public virtual void createFromBase(LoadVehicle objLV)
        {
            // Unlike the copy constructor, this copies LoadID, LoadVehicleID, TripNumber,
            // AddToLoadValidated and PODDate. It still leaves CurrentInspectionCondition
            // unchanged.
            this.ActualArrivalDate = objLV.ActualArrivalDate;
            this.ActualDepartureDate = objLV.ActualDepartureDate;
            this.AddToLoadValidated = objLV.AddToLoadValidated;
            this.ArrivalIsValidated = objLV.ArrivalIsValidated;
            this.BayLocation = objLV.BayLocation;
            this.BeginDate = objLV.BeginDate;
            this.BeginVehicleEventID = objLV.BeginVehicleEventID;
            this.Comments = objLV.Comments;
            this.DealerID = objLV.DealerID;
            this.DepartureIsValidated = objLV.DepartureIsValidated;
            this.DestinationLocationID = objLV.DestinationLocationID;
            this.DestinationLocationName = objLV.DestinationLocationName;
            this.Driver = objLV.Driver;
            this.EndDate = objLV.EndDate;
            this.EndVehicleEventID = objLV.EndVehicleEventID;
            this.EstimatedArrivalDate = objLV.EstimatedArrivalDate;
            this.EstimatedDepartureDate = objLV.EstimatedDepartureDate;
            this.EventDate = objLV.EventDate;
            this.IgnoreHolds = objLV.IgnoreHolds;
            // Written to the fields because LoadID and LoadVehicleID have no setters.
            this.m_intLoadID = objLV.LoadID;
            this.m_intLoadVehicleID = objLV.LoadVehicleID;
            this.Operator = objLV.Operator;
            this.OriginLocationID = objLV.OriginLocationID;
            this.OriginLocationName = objLV.OriginLocationName;
            this.Route = objLV.Route;
            this.RouteID = objLV.RouteID;
            this.Shift = objLV.Shift;
            this.StatusID = objLV.StatusID;
            this.TripNumber = objLV.TripNumber;
            this.UnitPosition = objLV.UnitPosition;
            this.VehicleID = objLV.VehicleID;
            this.WorkDate = objLV.WorkDate;
            this.IDMVINHistoryID = objLV.IDMVINHistoryID;
            this.PODDate = objLV.PODDate;

        }

        #endregion

        /// <summary>
        /// Nullable, so null means no proof-of-delivery date has been recorded.
        /// </summary>
        public DateTime? PODDate { get; set; }
    }
}

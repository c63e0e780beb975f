/*
 * Holds one vehicle's data in flat form: IDs, display strings, current and planned load and
 * carrier assignments, and arrival and event timestamps. Each property is a plain get and set,
 * with no validation, derived values or links between members. Whatever code fills an instance is
 * what keeps each ID consistent with its matching name or display string. Some properties use
 * explicit m_ backing fields and others are auto-properties, and both kinds behave the same. Unset
 * ints read as 0, unset strings as null and unset DateTimes as DateTime.MinValue.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    public class VehiclePlannedCarrierDashboard
    {
        #region member variables

        /// <summary>
        /// Each field backs exactly one property below, and no other member reads or writes it, so
        /// setting one property never changes another.
        /// </summary>
        private string m_strCurrentLocationDisplay;
        private string m_strEDIHistoryInline;
        private int m_intVehicleID;
        private string m_strVIN;
        private int m_intCurrentCondition;
        private string m_strRegion;
        private string m_strModel;
        private string m_strModelName;
        private int m_intLocationID;
        private int m_intRegionID;
        private int m_intModelID;
        private string m_strDealerCode;
        private int m_intShipToDealerID;
        private string m_strShipToDealer;
        /// <summary>
        /// The current load is kept apart from the planned load (PlannedLoadID and its related
        /// auto-properties), and this class never compares or syncs the two.
        /// </summary>
        private int m_intCurrentLoadID;
        private string m_strCurrentLoadName;
        /// <summary>
        /// This ID and CurrentPlannedCarrier are stored independently, so updating one leaves the
        /// other unchanged.
        /// </summary>
        private int m_intCurrentPlannedCarrierID;
        private string m_strCurrentPlannedCarrier;
        /// <summary>
        /// DateTime is a value type, so this holds DateTime.MinValue until it is set, and callers
        /// must check for that value to tell "no arrival yet" from a real date.
        /// </summary>
        private DateTime m_dtmEstimatedOrActualArrival;
        #endregion

        #region public properties
        public string CurrentLocationDisplay
        {
            get { return m_strCurrentLocationDisplay; }
            set { m_strCurrentLocationDisplay = value; }
        }

        /// <summary>
        /// The history is kept as one string, and nothing here splits, formats or parses it.
        /// </summary>
        public string EDIHistoryInline	 		
        {
            get{ return m_strEDIHistoryInline; }
            set{ m_strEDIHistoryInline = value; }
        }


        public int VehicleID
        {
            get { return m_intVehicleID; }
            set { m_intVehicleID = value; }
        }

        public string VIN
        {
            get { return m_strVIN; }
            set { m_strVIN = value; }
        }

        public int CurrentCondition
        {
            get { return m_intCurrentCondition; }
            set { m_intCurrentCondition = value; }
        }
     
        public string Region
        {
            get { return m_strRegion; }
            set { m_strRegion = value; }
        }
        
        public string Model
        {
            get { return m_strModel; }
            set { m_strModel = value; }
        }
        
        public string ModelName
        {
            get { return m_strModelName; }
            set { m_strModelName = value; }
        }
        
        public int LocationID
        {
            get { return m_intLocationID; }
            set { m_intLocationID = value; }
        }
        
        public int RegionID
        {
            get { return m_intRegionID; }
            set { m_intRegionID = value; }
        }

        public int ModelID
        {
            get { return m_intModelID; }
            set { m_intModelID = value; }
        }
        
        public string DealerCode
        {
            get { return m_strDealerCode; }
            set { m_strDealerCode = value; }
        }
        
        public int ShipToDealerID
        {
            get { return m_intShipToDealerID; }
            set { m_intShipToDealerID = value; }
        }
        
        public string ShipToDealer
        {
            get { return m_strShipToDealer; }
            set { m_strShipToDealer = value; }
        }
        
        public int CurrentLoadID
        {
            get { return m_intCurrentLoadID; }
            set { m_intCurrentLoadID = value; }
        }
        
        public string CurrentLoadName
        {
            get { return m_strCurrentLoadName; }
            set { m_strCurrentLoadName = value; }
        }

        /// <summary>
        /// This auto-property has no m_ field but acts the same as the explicit properties,
        /// defaulting to null.
        /// </summary>
        public string CurrentLoadModeIdentifier { get; set; }

        /// <summary>
        /// Defaults to 0 when no planned load has been assigned, the same as CurrentLoadID.
        /// </summary>
        public int PlannedLoadID { get; set; }

        public string PlannedLoadModeIdentifier { get; set; }

        public string PlannedLoadName { get; set; }

        public int CurrentPlannedCarrierID
        {
            get { return m_intCurrentPlannedCarrierID; }
            set { m_intCurrentPlannedCarrierID = value; }
        }
        
        public string CurrentPlannedCarrier
        {
            get { return m_strCurrentPlannedCarrier; }
            set { m_strCurrentPlannedCarrier = value; }
        }
        
        public DateTime EstimatedOrActualArrival
        {
            get { return m_dtmEstimatedOrActualArrival; }
            set { m_dtmEstimatedOrActualArrival = value; }
        }
        public string ShipToDealerCode { get; set; }

        public string BillToDealer { get; set; }

        /// <summary>
        /// This is not nullable, so a missing allocation event can only show up as
        /// DateTime.MinValue.
        /// </summary>
        public DateTime CarrierAllocEvent { get; set; }

        /// <summary>
        /// Unlike CarrierAllocEvent, this event is stored as a string, so no date parsing or
        /// ordering happens here.
        /// </summary>
        public string PendingLoadEvent { get; set; }

        public string BayLocation { get; set; }

        public string RouteCode { get; set; }

        public string Intermediate { get; set; }

        public string ProductionStatusCode { get; set; }
        #endregion
    }
}

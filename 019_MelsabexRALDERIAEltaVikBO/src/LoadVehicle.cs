/*
 * Wraps one load-vehicle record, a vehicle's leg on a load from an origin to a destination, with
 * the checks and database writes for adding it to a load, departing it and arriving it. Callers
 * build or fetch the record through a constructor and persist it with Save, then pair each action
 * with its validator: validateDeparture before Depart and validateArrival before Arrive. Each
 * action refuses to run unless its validator left the matching flag on Properties set to true.
 * Depart and Arrive log vehicle events, write location and status rows, then reload the record and
 * rebuild the cached vehicle so the object matches the database. The park zone row bay, the cached
 * vehicle, the current event log item and the customer and load fields read during departure
 * validation are state shared between these steps.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Linq;
using System.Transactions;
using Melsabex.RALDERIA.DA;
using Melsabex.RALDERIA.DA.CS;
using Melsabex.RALDERIA.EltaVik.BusinessEntity;
using Melsabex.Library;
using Melsabex.Transactions;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    /// <summary>
    /// Base for load-vehicle kinds; the kind passed to each constructor is kept in Type and steers
    /// arrival validation (PREBAY) and addition rules (SINGLE), and is handed on to every load
    /// vehicle built by findByVehicleID.
    /// </summary>
    public abstract class LoadVehicle
    {
        /// <summary>
        /// Business entity holding the record's columns and the validated flags; every read and
        /// write in this class goes through Properties, which returns this field unless a subclass
        /// overrides it.
        /// </summary>
        protected Melsabex.RALDERIA.EltaVik.BusinessEntity.LoadVehicle m_objLVBE;
        /// <summary>
        /// Bay the vehicle arrives into or departs from; a caller may set it beforehand, otherwise
        /// validateArrival, Arrive and PrepObjectForDeparture create one and fill only its location
        /// from the destination or origin.
        /// </summary>
        public Melsabex.RALDERIA.BO.ParkZoneRowBay m_objParkZoneRowBay;
        /// <summary>
        /// Event log item from the most recent validate, action or Save call; AutoOutgate and
        /// validateDeparture read its user ID.
        /// </summary>
        EventLogItem m_objCurrentEventItem;
        /// <summary>
        /// Cached vehicle behind innerVehicle; set to null and rebuilt at the end of Arrive and
        /// Depart so its current location reflects the new rows.
        /// </summary>
        Vehicle m_innerVehicle;
        LoadVehicleType m_enumLVType;
        /// <summary>
        /// Filled from the load row in validateDeparture and read again in Depart; 0 means not yet
        /// read, which makes Depart fetch it itself.
        /// </summary>
        private int customerID;
        /// <summary>
        /// Load name and mode identifier from the same load row, used only by the origin and
        /// customer specific name check in validateDeparture; both fall back to an empty string
        /// when the column is null.
        /// </summary>
        private string loadName = "";
        private string modeIdentifier = "";

        /// <summary>
        /// Subclasses implement this to take their base entity from an existing load-vehicle
        /// entity.
        /// </summary>
        public abstract void setBaseProperties(Melsabex.RALDERIA.EltaVik.BusinessEntity.LoadVehicle objLVBase);

        /// <summary>
        /// Virtual so a subclass can expose a richer entity; refreshLoadVehicleProperties reloads
        /// into whatever this returns.
        /// </summary>
        public virtual Melsabex.RALDERIA.EltaVik.BusinessEntity.LoadVehicle Properties
        {
            get { return m_objLVBE; }
            set { m_objLVBE = value; }
        }
        public EventLogItem CurrentEventItem
        {
            get { return m_objCurrentEventItem; }
            set { m_objCurrentEventItem = value; }
        }
        public Vehicle innerVehicle
        {
            get
            {
                // Built lazily from Properties.VehicleID, so VehicleID must be set before the
                // first access or the vehicle is created for ID 0.
                if (m_innerVehicle == null)
                { m_innerVehicle = new Vehicle(Properties.VehicleID); }

                return m_innerVehicle;

            }
            set { m_innerVehicle = value; }
        }
        public LoadVehicleType Type
        {
            get { return m_enumLVType; }
            set { m_enumLVType = value; }
        }

        /// <summary>
        /// Every other constructor chains here first, so the entity is never null, and the
        /// constructors that fetch data fill this fresh entity in place.
        /// </summary>
        public LoadVehicle(LoadVehicleType enumLoadVehicleType)
        {
            m_enumLVType = enumLoadVehicleType;
            m_objLVBE = new Melsabex.RALDERIA.EltaVik.BusinessEntity.LoadVehicle();
        }
        /// <summary>
        /// Starts from a new entity built from the source entity, replacing the empty one the
        /// chained constructor made.
        /// </summary>
        public LoadVehicle(Melsabex.RALDERIA.EltaVik.BusinessEntity.LoadVehicle lvSource, LoadVehicleType enumLoadVehicleType)
            : this(enumLoadVehicleType)
        {
            m_objLVBE = new Melsabex.RALDERIA.EltaVik.BusinessEntity.LoadVehicle(lvSource);
        }

        /// <summary>
        /// Fetches an existing record by its key; 0 is rejected up front because the fetch below
        /// needs a real row.
        /// </summary>
        public LoadVehicle(int intLoadVehicleID, LoadVehicleType enumLoadVehicleType)
            : this(enumLoadVehicleType)
        {
            if (intLoadVehicleID == 0)
            {
                throw new System.ArgumentException("LoadVehicleID is required with this constructor. May not be null or 0");
            }

            // RequiresNew runs the fetch in its own transaction, apart from any transaction the
            // caller has open, and Complete commits it.
            using (TxScope tx = new TxScope(TransactionScopeOption.RequiresNew))
            {
                Melsabex.RALDERIA.EltaVik.DA.LoadVehicle dal = new Melsabex.RALDERIA.EltaVik.DA.LoadVehicle();
                dal.getObjectInfo(intLoadVehicleID, m_objLVBE);
                // The key is set explicitly after the fetch so LoadVehicleID holds the requested
                // value whatever the fetch wrote.
                Properties.SetLoadVehicleID(intLoadVehicleID);
                tx.Complete();
            }
        }
        /// <summary>
        /// Finds the record for a load and vehicle pair. If none exists the lookup returns 0 and
        /// the object stays new with LoadID and VehicleID set, ready for Save to insert it.
        /// Example: load 500, vehicle 77 with no row leaves LoadVehicleID 0, LoadID 500, VehicleID
        /// 77.
        /// </summary>
        public LoadVehicle(int intLoadID, int intVehicleID, LoadVehicleType enumLoadVehicleType)
            : this(enumLoadVehicleType)
        {
            Melsabex.RALDERIA.EltaVik.DA.LoadVehicle dal = new Melsabex.RALDERIA.EltaVik.DA.LoadVehicle();

            // The key lookup runs outside any transaction scope; only the full fetch below is
            // wrapped.
            int intLoadVehicleID = dal.FetchLoadVehicleIdByLoadIDVehicleID(intLoadID, intVehicleID);
            Properties.SetLoadVehicleID(intLoadVehicleID);
            Properties.SetLoadID(intLoadID);
            Properties.VehicleID = intVehicleID;
            if (intLoadVehicleID != 0)
            {
                using (TxScope tx = new TxScope(TransactionScopeOption.RequiresNew))
                {
                    // Fetching the full row overwrites the values set just above with those stored
                    // in the database, then the key is set again.
                    dal.getObjectInfo(intLoadVehicleID, m_objLVBE);
                    Properties.SetLoadVehicleID(intLoadVehicleID);
                    tx.Complete();
                }
            }

        }
        public LoadVehicle(string strVIN, string strTransportationName, string strTripNumber, DateTime dtmDepartureDate)
        {
            throw new NotImplementedException("has not been implemented");
        }

        /// <summary>
        /// Delegates to the data layer with this record's vehicle ID; the result depends only on
        /// the vehicle, not on this load.
        /// </summary>
        public int GetPreviousLoadDestinationID()
        {

            Melsabex.RALDERIA.EltaVik.DA.LoadVehicle dal = new Melsabex.RALDERIA.EltaVik.DA.LoadVehicle();
            return (dal.GetPreviousLoadDestinationID(Properties.VehicleID));
        }

        /// <summary>
        /// Checks that this saved record can be arrived at its destination at the given time and
        /// sets ArrivalIsValidated to true, which Arrive requires. Checks run in order and stop at
        /// the first failure; an ArrivalValidationException clears the flag before it is rethrown.
        /// The bay is defaulted here, and a missing bay may be filled with the destination's drop
        /// zone.
        /// </summary>
        public virtual void validateArrival(DateTime dtActualArrival, EventLogItem objEventLogItem)
        {
            try
            {
                m_objCurrentEventItem = objEventLogItem;
                LoadVehicleCollection lvc = new LoadVehicleCollection();
                // Loads every load-vehicle record for the vehicle; each entry is fetched from the
                // database as it is built.
                lvc = findByVehicleID(innerVehicle.Properties.VehicleID);
                // EventDate is set before any check, so it keeps this arrival time even when
                // validation fails.
                Properties.EventDate = dtActualArrival;


                // An unsaved record has no key to close on arrival, so Save must come first.
                if (Properties.LoadVehicleID == 0)
                {
                    throw new ArrivalValidationException(innerVehicle.Properties.VIN, Properties.DestinationLocationID, "VIN: " + innerVehicle.Properties.VIN + "LoadVehicle object must first be saved to database, loadvehicleid is required.");
                }

                if (dtActualArrival == DateTime.MinValue)
                {
                    throw new ArrivalValidationException(innerVehicle.Properties.VIN, Properties.DestinationLocationID, "Actual Arrival Date is required.");
                }
                else if (Properties.ActualArrivalDate != DateTime.MinValue)
                {
                    throw new ArrivalValidationException(innerVehicle.Properties.VIN, 0, "VIN: " + innerVehicle.Properties.VIN + " has already arrived on this load");
                }
                else if (dtActualArrival < Properties.ActualDepartureDate)
                {
                    throw new ArrivalValidationException(innerVehicle.Properties.VIN, 0, string.Format("Attempted Arrival for VehicleID {0} on {1} must not precede an existing outgate.", Properties.VehicleID, DateTime.Now.ToString()));
                }

                if (Properties.DestinationLocationID == 0)
                {
                    throw new ArrivalValidationException(innerVehicle.Properties.VIN, 0, "Destination ID is required.");
                }

                if (innerVehicle == null)
                { m_innerVehicle = new Vehicle(Properties.VehicleID); }

                if (Properties.LoadID == 0)
                {
                    throw new ArrivalValidationException(innerVehicle.Properties.VIN, Properties.DestinationLocationID, "Load ID is required.");
                }

                // The destination's local clock is the reference for the future-time check, so the
                // comparison happens in the location's time rather than the server's. Example:
                // local time 14:00 and arrival 14:05 is rejected.
                Location loc = new Location(Properties.DestinationLocationID);
                DateTime dtmValCheck = loc.CurrentTime;

                if (dtActualArrival.CompareTo(dtmValCheck) > 0)
                {
                    throw new ArrivalValidationException(innerVehicle.Properties.VIN, Properties.DestinationLocationID, "The arrival time may not be in the future. Current Local Time for " + loc.Properties.LocationName + " is " + dtmValCheck.ToString("G"));
                }

                // A current location that is an Melsabex yard blocks arrival: either the vehicle is
                // already at this destination, or it must first depart another yard. A current
                // non-yard location is allowed and is handled later by the auto outgate in Arrive.
                if (innerVehicle.Properties.CurrentLocationID > 0)
                {

                    Location loc2 = new Location(innerVehicle.Properties.CurrentLocationID);
                    // More than one current location row breaks the one-location rule, and this
                    // throws a plain Exception, which the catch below does not handle, so
                    // ArrivalIsValidated is left unchanged.
                    DataSet ds = (DataSet)(Melsabex.RALDERIA.DA.VehicleLocation.GetCurrentLocation(innerVehicle.Properties.VehicleID, ResultSetType.DataSet));
                    if (ds.Tables.Count > 0 && ds.Tables[0].Rows.Count > 1)
                    {
                        throw new Exception("Vehicle " + innerVehicle.Properties.VIN + " Has more than 1 current location which violates data integrity rules.");
                    }

                    if (loc2.isMelsabexYard())
                    {
                        if (loc2.Properties.LocationID == Properties.DestinationLocationID)
                        {
                            throw new ArrivalValidationException(innerVehicle.Properties.VIN, Properties.DestinationLocationID, string.Format(@"{0} has already arrived at this location.", this.innerVehicle.Properties.VIN));
                        }

                        throw new ArrivalValidationException(innerVehicle.Properties.VIN, Properties.DestinationLocationID, "The vehicle (" + innerVehicle.Properties.VIN + ") is currently at another Melsabex location (" + loc2.Properties.LocationName + ") and must be departed before being arrived.");
                    }
                }
                // Defaults the bay to the destination location; later steps compare against and
                // log to this bay's location.
                if (m_objParkZoneRowBay == null)
                {
                    m_objParkZoneRowBay = new Melsabex.RALDERIA.BO.ParkZoneRowBay();
                    m_objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID = Properties.DestinationLocationID;

                }
                // A bay supplied by the caller without a location also gets the destination.
                if (m_objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID == 0)
                { m_objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID = Properties.DestinationLocationID; }


                // When the bay lacks its minimum data, a PREBAY record fails if the destination
                // uses prebay, and any other kind falls back to the destination's zone with code
                // D.
                if (!m_objParkZoneRowBay.IsValidMinimum())
                {
                    if (m_enumLVType.Equals(LoadVehicleType.PREBAY))
                    {
                        validatePrebayArrival();
                    }
                    else
                    {
                        if (m_objParkZoneRowBay.ParkZoneRow.ParkZone.ID == 0)
                        {
                            m_objParkZoneRowBay.ParkZoneRow.ParkZone.ID = Melsabex.RALDERIA.DA.ParkZone.FetchIDByLocationIDParkZone(Properties.DestinationLocationID, "D");
                            // A ramp-only location may lack that zone; any other location type
                            // without it is rejected. A zone ID of 0 can therefore stay on the bay
                            // for ramp-only destinations.
                            if (m_objParkZoneRowBay.ParkZoneRow.ParkZone.ID == 0 && (loc.Properties.LocationTypeID != (int)EnumLocationType.RAMP_ONLY))
                            {
                                throw new ArrivalValidationException(innerVehicle.Properties.VIN, Properties.DestinationLocationID, string.Format("Location {0} does not have zone D - Drop Zone or no Park Zone ID was provided for VIN {1}.", Properties.DestinationLocationID, innerVehicle.Properties.VIN));
                            }
                        }
                    }
                }
                else if (Properties.DestinationLocationID != m_objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID)
                {
                    throw new ArrivalValidationException(innerVehicle.Properties.VIN, Properties.DestinationLocationID, string.Format("Park Zone Row Bay Location ID {0} does not match the LoadVehicle's Destination ID of {1}.", m_objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID, Properties.DestinationLocationID));
                }

                // The data layer checks the arrival against the vehicle's existing events; a
                // result below 1 means it would come out of sequence.
                if (Melsabex.RALDERIA.DA.Vehicle.VehicleActionValidateArrivalInSequence(Properties.VehicleID, dtActualArrival) < 1)
                {
                    throw new ArrivalValidationException(innerVehicle.Properties.VIN, Properties.OriginLocationID, string.Format("Attempted Arrival for VehicleID {0} on {1} must not precede an existing outgate.", Properties.VehicleID, dtActualArrival));
                }

                Properties.ArrivalIsValidated = true;
            }
            catch (ArrivalValidationException e)
            {
                Properties.ArrivalIsValidated = false;
                throw e;
            }
        }

        /// <summary>
        /// Checks that this saved record can be departed from its origin at the given time, leaving
        /// DepartureIsValidated true only when every check passes; a DepartureValidationException
        /// clears it before it is rethrown. Validation also writes data: other legs of the vehicle
        /// still in transit to a non-yard location are closed through Load.RemoveVehicleFromLoad,
        /// and customerID, loadName and modeIdentifier are filled for Depart to reuse.
        /// </summary>
        public virtual void validateDeparture(System.DateTime dtActualDeparture, EventLogItem objEventLogItem)
        {

            try
            {

                // The flag is set first and cleared in the catch on a validation failure, so a
                // pass through every check leaves it true.
                Properties.DepartureIsValidated = true;

                m_objCurrentEventItem = objEventLogItem;

                LoadVehicleCollection lvc = new LoadVehicleCollection();

                lvc = findByVehicleID(innerVehicle.Properties.VehicleID);

                if (Properties.LoadID == 0)
                {
                    throw new DepartureValidationException(innerVehicle.Properties.VIN, 0, "LoadID must be set before departing");
                }

                if (Properties.LoadVehicleID == 0)
                {
                    throw new DepartureValidationException(innerVehicle.Properties.VIN, 0, "Must save LoadVehicle object before departing.");
                }
                if (Properties.OriginLocationID == 0)
                {
                    throw new DepartureValidationException(innerVehicle.Properties.VIN, 0, "Origin LocationID must be set before departing");
                }

                if (dtActualDeparture == DateTime.MinValue)
                {
                    throw new DepartureValidationException(innerVehicle.Properties.VIN, Properties.OriginLocationID, "Actual Departure Date/Time must be set before departing");
                }

                // A set departure date means this leg has already left.
                if (Properties.ActualDepartureDate != DateTime.MinValue)
                {
                    throw new DepartureValidationException(innerVehicle.Properties.VIN, Properties.OriginLocationID, "Vehicle (" + innerVehicle.Properties.VIN + ") has already departed on this load");

                }

                DataSet ds = (DataSet)(Melsabex.RALDERIA.DA.VehicleLocation.GetCurrentLocation(innerVehicle.Properties.VehicleID, ResultSetType.DataSet));
                if (ds.Tables.Count > 0 && ds.Tables[0].Rows.Count > 1)
                {
                    throw new Exception("Vehicle " + innerVehicle.Properties.VIN + " Has more than 1 current location which violates data integrity rules.");
                }

                // A bay the caller supplied must either have no location yet or sit at the origin;
                // PrepObjectForDeparture later fills a missing one with the origin.
                if (m_objParkZoneRowBay != null)
                {
                    if (m_objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID != Properties.OriginLocationID && m_objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID != 0)
                    {
                        throw new DepartureValidationException(innerVehicle.Properties.VIN, Properties.OriginLocationID, string.Format("Park Zone Row Bay Location ID {0} does not match the LoadVehicle's Origin ID of {1}.", m_objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID, Properties.OriginLocationID));
                    }
                }

                // Only check the previous loads; if a vehicle is in transit to a non-yard location, close that record and log the outgate
                if (lvc.Count > 1)
                {

                    foreach (GenericLoadVehicle objLV in lvc)
                    {
                        if (Properties.LoadVehicleID != objLV.Properties.LoadVehicleID)
                        {
                            Location destinationOnPreviousLoad = new Location(objLV.Properties.DestinationLocationID);

                            //Only check on loadVehicle pairs of departed but not arrived

                            if (objLV.Properties.ActualArrivalDate == DateTime.MinValue && objLV.Properties.ActualDepartureDate != DateTime.MinValue)
                            {


                                // Two open legs toward yards cannot be sorted out automatically,
                                // so the departure is stopped.
                                if (destinationOnPreviousLoad.isMelsabexYard())
                                {
                                    throw new DepartureValidationException(innerVehicle.Properties.VIN, Properties.DestinationLocationID, "This Vehicle (" + innerVehicle.Properties.VIN + ") is on more than 1 load in transit. Please contact support to correct.");
                                }
                                else
                                {
                                    // close the load and launch an outgate event from the previous load
                                    Melsabex.RALDERIA.BO.Load objLoad = new Melsabex.RALDERIA.BO.Load(objLV.Properties.LoadID);
                                    // The previous leg is closed with this departure time as its
                                    // date, under the current event item's user, so the current
                                    // event item must be set, as it is at the top of this method.
                                    objLoad.RemoveVehicleFromLoad(Properties.VehicleID, objLV.Properties.LoadID, this.m_objCurrentEventItem.m_intUserID, dtActualDeparture.ToString(), Properties.Operator, System.DateTime.Now.ToString());
                                }
                            }
                        }
                    }
                }

                using (Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities entity = new Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities())
                {

                    // Reads the load's customer and naming fields; with no load row the fields
                    // keep their earlier values, so customerID stays 0 on a first call.
                    var loadResult = entity.spLoadSelect(Properties.LoadID).FirstOrDefault();
                    if (loadResult != null)
                    {
                        customerID = loadResult.fdCustomerID.ToValue<int>();
                        this.loadName = (loadResult.fdTransportationName1 ?? "").ToString();
                        this.modeIdentifier = (loadResult.fdModeIdentifier ?? "").ToString();
                    }

                }
                // A customer-location row flagged ExcludeDepartureLocationValidation turns off the
                // current-location checks below; with no row (ID 0) the checks always apply.
                CustomerLocation objVL = new CustomerLocation(customerID, Properties.OriginLocationID);
                if (objVL.Properties.CustomerLocationID == 0 || !objVL.Properties.ExcludeDepartureLocationValidation)
                {
                    // A vehicle with no current location can only depart when its
                    // customer-location row excludes the location check.
                    if (innerVehicle.Properties.CurrentLocationID == 0)
                    {
                        throw new DepartureValidationException(innerVehicle.Properties.VIN, Properties.OriginLocationID, "Vehicle: " + innerVehicle.Properties.VIN + " does not have a current location id and cannot be departed.");
                    }

                }
                Location currentLocation = new Location(innerVehicle.Properties.CurrentLocationID);


                if (Properties.ActualDepartureDate != DateTime.MinValue)
                {
                    throw new DepartureValidationException(innerVehicle.Properties.VIN, Properties.DestinationLocationID, "Vehicle (" + innerVehicle.Properties.VIN + ") has already departed this origin");
                }
                if (objVL.Properties.CustomerLocationID == 0 || !objVL.Properties.ExcludeDepartureLocationValidation)
                {
                    // Example: origin 12 with current location 15 is rejected unless the exclusion
                    // flag is set for this customer and origin.
                    if (Properties.OriginLocationID != innerVehicle.Properties.CurrentLocationID)
                    {
                        throw new DepartureValidationException(innerVehicle.Properties.VIN, Properties.OriginLocationID, "Vehicle (" + innerVehicle.Properties.VIN + ") is not currently at the yard it is being departed from . Origin must match current location");
                    }
                }
                // The data layer checks the departure against existing events; below 1 means it
                // would come before an existing ingate.
                if (Melsabex.RALDERIA.DA.Vehicle.VehicleActionValidateOutgateInSequence(Properties.VehicleID, dtActualDeparture) < 1)
                {
                    throw new DepartureValidationException(innerVehicle.Properties.VIN, Properties.OriginLocationID, string.Format("Attempted Departure for VehicleID {0} on {1} must not precede an existing ingate.", Properties.VehicleID, DateTime.Now.ToString()));
                }

                // Same rule as for arrival, using the origin's local clock as the latest allowed
                // time.
                Location loc = new Location(Properties.OriginLocationID);
                DateTime dtmValCheck = loc.CurrentTime;
                if (dtActualDeparture.CompareTo(dtmValCheck) > 0)
                {
                    throw new DepartureValidationException(innerVehicle.Properties.VIN, Properties.OriginLocationID, "The departure time may not be in the future. Current Local Time for " + loc.Properties.LocationName + " is " + dtmValCheck.ToString("G"));
                }
                Customer objCustomer = new Customer(customerID);
                // For one particular origin name and customer code, the load name and mode
                // identifier must match ignoring case and surrounding spaces. Example: " ABC1 "
                // and "abc1" match.
                if (Properties.OriginLocationName.ToUpper() == "SALTILLO RELEASING YARD" && objCustomer.Properties.CustomerCode == "CHR" && modeIdentifier != null && this.loadName.Trim().ToUpper() != modeIdentifier.Trim().ToUpper())
                    throw new DepartureValidationException(innerVehicle.Properties.VIN, Properties.OriginLocationID, string.Format(@"Fields Name and Rail Car Number should be the same for location {0}", Properties.OriginLocationName));
                // For one particular customer code, every work order item on the vehicle must have
                // a QC date before it can depart.
                if (objCustomer.Properties.CustomerCode == "HMS")
                {
                    using (Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities entity = new Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities())
                    {

                        var wos = entity.spVehicleWorkOrderItemSelectByVehicleID(innerVehicle.Properties.VehicleID, null).ToList();
                        if (wos != null)
                        {
                            // Any item whose fdQCDate is null blocks departure.
                            if (wos.Where(x => x.fdQCDate == null).ToList().Count > 0)
                            {
                                throw new DepartureValidationException(innerVehicle.Properties.VIN, Properties.OriginLocationID,
                                    "Vehicle (" + innerVehicle.Properties.VIN + ") cannot be departed because it has a work order without as QCDate.");
                            }
                        }

                    }
                }
            }//Try
            catch (DepartureValidationException e)
            {
                Properties.DepartureIsValidated = false;
                throw e;
            }
        }

        /// <summary>
        /// Makes the bay point at the origin, creating it when absent or filling a zero location,
        /// so Depart logs its outgate and location rows there.
        /// </summary>
        private void PrepObjectForDeparture()
        {
            if (m_objParkZoneRowBay == null)
            {
                m_objParkZoneRowBay = new Melsabex.RALDERIA.BO.ParkZoneRowBay();
                m_objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID = Properties.OriginLocationID;

            }
            if (m_objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID == 0)
            { m_objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID = Properties.OriginLocationID; }
        }

        /// <summary>
        /// Checks that a new, unsaved record can join a load, fills a missing origin from the
        /// vehicle's current location and a missing destination from its ship-to location, and sets
        /// AddToLoadValidated on success. Unlike the other validators it does not clear the flag on
        /// failure.
        /// </summary>
        public virtual void validateAdditionToLoad(int intLoadID)
        {
            // Only a record not yet saved may be added; a saved one already belongs to a load.
            if (Properties.LoadVehicleID != 0)
            {
                throw new LoadVehicleAdditionValidationException(innerVehicle.Properties.VIN, 0, "Cannot add vehicle: " + innerVehicle.Properties.VIN + " to load , LoadID: " + intLoadID + " Can only add new load vehicle objects to a load");
            }
            // The origin is filled only when it is 0; an origin already set is kept even if it
            // differs from the current location. Example: origin 0 and current location 42 gives
            // origin 42.
            if ((Properties.OriginLocationID != innerVehicle.Properties.CurrentLocationID) && Properties.OriginLocationID == 0)
            {
                Properties.OriginLocationID = innerVehicle.Properties.CurrentLocationID;
            }
            if (Properties.DestinationLocationID == 0)
            {
                Properties.DestinationLocationID = innerVehicle.Properties.ShipToLocationID;
                // A SINGLE record may stay without a destination; every other kind needs one,
                // either given or taken from the ship-to location.
                if (Properties.DestinationLocationID == 0 && this.Type != LoadVehicleType.SINGLE)
                {
                    throw new LoadVehicleAdditionValidationException(innerVehicle.Properties.VIN, 0, "Cannot add vehicle: " + innerVehicle.Properties.VIN + " to load without a destination");
                }
            }
            // Reached only with a destination present for non-SINGLE records, so in practice this
            // guards the same rule as above.
            if (this.Type != LoadVehicleType.SINGLE && Properties.OriginLocationID == 0 && Properties.DestinationLocationID == 0)
            {
                throw new LoadVehicleAdditionValidationException(innerVehicle.Properties.VIN, 0, "Cannot add vehicle: " + innerVehicle.Properties.VIN + " to load without an origin or destination");
            }
            // The record is treated as closed when it has an end date, or when it has both
            // departed and arrived.
            if (Properties.EndDate != DateTime.MinValue || (Properties.ActualArrivalDate != DateTime.MinValue && Properties.ActualDepartureDate != DateTime.MinValue))
            {
                throw new LoadVehicleAdditionValidationException(innerVehicle.Properties.VIN, 0, "Cannot add vehicle: " + innerVehicle.Properties.VIN + " to load, " + "LoadID: " + intLoadID + " This load Vehicle Record is already closed: " + Properties.LoadVehicleID);
            }

            // IgnoreHolds skips the hold check; otherwise any hold row for the vehicle and its
            // manufacturer blocks the addition.
            if (!Properties.IgnoreHolds)
            {
                using (SqlDataReader dr = (SqlDataReader)(Melsabex.RALDERIA.DA.VehicleHoldDetails.GetVehicleHolds(innerVehicle.Properties.VehicleID, innerVehicle.Properties.ManufacturerID, ResultSetType.SqlDataReader)))
                {
                    if (dr.HasRows)
                    {
                        throw new LoadVehicleAdditionValidationException(innerVehicle.Properties.VIN, 0, string.Format("{0}, VID: {1} is currently on Hold.", innerVehicle.Properties.VIN, innerVehicle.Properties.VehicleID.ToString()));
                    }

                }
            }

            Properties.AddToLoadValidated = true;

        }

        /// <summary>
        /// Returns true only when this record belongs to the given load, but a record that has
        /// departed throws before anything is returned, whichever load is passed.
        /// </summary>
        public virtual bool validateRemovalFromLoad(int intLoadID)
        {
            bool blnSuccess = false;
            if (Properties.LoadID == intLoadID)
            {
                blnSuccess = true;
            }
            if (Properties.ActualDepartureDate != DateTime.MinValue)
            {
                throw new Melsabex.Library.ValidationException("VIN : " + innerVehicle.Properties.VIN + " cannot be removed from a load in transit.");
            }
            return blnSuccess;
        }

        /// <summary>
        /// Called only for PREBAY records whose bay lacks its minimum data; fails when the
        /// destination requires prebay, and otherwise accepts arrival without a bay.
        /// </summary>
        protected void validatePrebayArrival()
        {
            //	check for bay validity
            Location loc = new Location(Properties.DestinationLocationID);
            if (loc.Properties.UsePrebay)
            {
                throw new ArrivalValidationException(innerVehicle.Properties.VIN, Properties.DestinationLocationID, string.Format("A valid destination Row-Bay at Location ID {1} (requires Prebay) was not provided for VIN {0}.", innerVehicle.Properties.VIN, loc.Properties.LocationID));
            }
        }


        protected void validatePrebayDeparture()
        {
            throw new NotImplementedException("No implementation for prebay departure validation");
        }

        /// <summary>
        /// Builds one load vehicle per row returned for the vehicle, each fetched by its key with
        /// this record's Type; int.Parse throws if a key column is not numeric.
        /// </summary>
        public LoadVehicleCollection findByVehicleID(int intVehicleID)
        {
            LoadVehicleCollection lvc = new LoadVehicleCollection();
            DataSet ds2 = Melsabex.RALDERIA.DA.LoadVehicle.Fetch(intVehicleID, "", false);
            foreach (DataRow r in ds2.Tables[0].Rows)
            {

                lvc.Add(new GenericLoadVehicle(int.Parse(r["fdLoadVehicleID"].ToString()), this.Type));
            }
            return lvc;
        }

        /// <summary>
        /// Records a departure from the vehicle's current non-yard location just before an arrival.
        /// A copy of this record with that location as origin, and with departure, arrival and
        /// begin values cleared, is put on a new dummy load named after the current load plus "
        /// Auto Outgate" and departed at the given time.
        /// </summary>
        private void AutoOutgate(DateTime dtOutgateDate, EventLogItem objEventLogItem)
        {
            m_objCurrentEventItem = objEventLogItem;

            GenericLoad objAutoOutgate = new GenericLoad();
            GenericLoad objCurrentLoad = new GenericLoad(Properties.LoadID);
            GenericLoadVehicle objAOLV = new GenericLoadVehicle(this.Properties, this.Type);
            objAOLV.Properties.OriginLocationID = innerVehicle.Properties.CurrentLocationID;
            objAOLV.Properties.Driver = "AO";
            objAOLV.Properties.Comments = "Auto Outgate.";
            objAOLV.Properties.ActualDepartureDate = DateTime.MinValue;
            objAOLV.Properties.BeginDate = DateTime.MinValue;
            objAOLV.Properties.BeginVehicleEventID = 0;
            objAOLV.Properties.ActualArrivalDate = DateTime.MinValue;
            // Marking the copy as validated lets Depart run without validateDeparture, which the
            // copy would not pass as it has no saved key yet at this point.
            objAOLV.Properties.DepartureIsValidated = true;
            objAutoOutgate.Properties.LoadName = objCurrentLoad.Properties.LoadName + " Auto Outgate";
            objAutoOutgate.Properties.TransportationModeID = 1;
            objAutoOutgate.Properties.isDummy = true;
            // The dummy load is saved before the copy is added so the copy has a load to attach
            // to.
            objAutoOutgate.Save();
            objAOLV.Properties.EventDate = dtOutgateDate;
            objAOLV.Properties.WorkDate = dtOutgateDate;
            // The copy shares this record's current event item, and its work date is then set to
            // the outgate time.
            objAOLV.CurrentEventItem = this.CurrentEventItem;
            objAOLV.CurrentEventItem.m_dtmWorkDate = dtOutgateDate;

            //log a departure event
            objAutoOutgate.Add(objAOLV);

            // Depart on the copy finds customerID 0 and so reads the customer from the copy's load
            // before its route check.
            objAOLV.Depart(dtOutgateDate, objEventLogItem);
        }

        /// <summary>
        /// Closes the leg by setting the end date and saving through Save, which updates the row
        /// because the record already has a key.
        /// </summary>
        private void EndVehicleOnLoad(DateTime dtmEndDate, int intNextLoadID)
        {
            Properties.EndDate = dtmEndDate;
            Save();
        }

        /// <summary>
        /// Logs a POD event at the destination for the given date and writes that event ID onto the
        /// record's POD columns, both inside one transaction scope that joins any open one.
        /// </summary>
        public void SetPOD(DateTime podDate, EventLogItem objEventLogItem)
        {
            using (TxScope tx = new TxScope(TransactionScopeOption.Required))
            {
                int intVehicleEventID = (int)Melsabex.RALDERIA.BO.Vehicle.LogEvent(EnumEvent.POD, innerVehicle.Properties.VehicleID, objEventLogItem.m_intUserID, 0, podDate.ToString(), "", "", objEventLogItem.Comments, Properties.DestinationLocationID, objEventLogItem.m_intEventSourceID, objEventLogItem.m_intEventSourceRecordID, podDate.ToString());
                using (Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities entity = new Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities())
                {

                    var results = entity.spLoadVehicleUpdatePOD(this.Properties.LoadVehicleID, podDate, null, intVehicleEventID);

                }
                tx.Complete();
            }
        }
        /// <summary>
        /// Closes this leg at its destination: logs the arrival and a location event, inserts the
        /// location and status rows, sets the arrival date, adds default work order options, clears
        /// a matching next destination, arrives any correlated possessor, then reloads itself.
        /// validateArrival must have succeeded first on this object, since that flag is checked
        /// here.
        /// </summary>
        public virtual void Arrive(DateTime dtmActualArrival, EventLogItem objEventLogItem)
        {
            if (Properties.ArrivalIsValidated == false)
            {
                throw new Melsabex.Library.ValidationException("Must call validate arrival before arriving.");
            }
            // WorkDate and EventDate keep values set by the caller and default to the arrival time
            // only when unset; validateArrival already set EventDate to the arrival time.
            DateTime dtmWorkDate = Properties.WorkDate;
            if (dtmWorkDate == DateTime.MinValue)
            {
                Properties.WorkDate = dtmActualArrival;
            }
            DateTime dtmEventDate = Properties.EventDate;
            if (dtmEventDate == DateTime.MinValue)
            {
                Properties.EventDate = dtmActualArrival;
            }


            m_objCurrentEventItem = objEventLogItem;
            // Same default as in validateArrival, needed when the bay was cleared or replaced
            // between the two calls.
            if (m_objParkZoneRowBay == null)
            {
                m_objParkZoneRowBay = new Melsabex.RALDERIA.BO.ParkZoneRowBay();
                m_objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID = Properties.DestinationLocationID;

            }
            // A vehicle whose current location is not a yard gets an outgate first, one minute
            // earlier, so the event sequence stays depart then arrive. Example: arrival 10:00
            // gives an auto outgate at 09:59.
            if (innerVehicle.Properties.CurrentLocationID > 0 && !(new Location(innerVehicle.Properties.CurrentLocationID)).isMelsabexYard())
            {
                AutoOutgate(dtmActualArrival.AddMinutes(-1), objEventLogItem);
            }

            // Null operator and driver are sent as empty strings; the event is logged at the bay's
            // location, which is the destination unless the caller supplied a bay.
            int intVehicleEventID = (int)Melsabex.RALDERIA.BO.Vehicle.LogEvent(EnumEvent.Arrive, innerVehicle.Properties.VehicleID, objEventLogItem.m_intUserID, Properties.Shift, Properties.WorkDate.ToString(), Properties.Operator == null ? "" : Properties.Operator, Properties.Driver == null ? "" : Properties.Driver, objEventLogItem.Comments, m_objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID, objEventLogItem.m_intEventSourceID, objEventLogItem.m_intEventSourceRecordID, Properties.EventDate.ToString());
            Melsabex.RALDERIA.EltaVik.DA.LoadVehicle dalLoadVehicle = new Melsabex.RALDERIA.EltaVik.DA.LoadVehicle();
            // The arrival event ID and the event date are passed to close the leg, and the entity
            // itself is passed in.
            dalLoadVehicle.CloseVehicleOnLoad(m_objLVBE, intVehicleEventID, Properties.EventDate.ToString("G"));

            // The end date is read back from the entity passed to CloseVehicleOnLoad, so an unset
            // end date here means the close did not record it.
            if (Properties.EndDate == DateTime.MinValue)
            {
                throw new Exception("Error occurred in setting the End Date on the Load Vehicle");
            }


            int intVehicleLocationEventID = (int)Melsabex.RALDERIA.BO.Vehicle.LogEvent(EnumEvent.LOCATION, innerVehicle.Properties.VehicleID, objEventLogItem.m_intUserID, Properties.Shift, Properties.WorkDate.ToString(), Properties.Operator, Properties.Driver, objEventLogItem.Comments, m_objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID, objEventLogItem.m_intEventSourceID, objEventLogItem.m_intEventSourceRecordID, Properties.EventDate.ToString());
            // The location row uses the location event, not the arrival event, and carries the
            // zone and bay location along with this load's ID.
            Melsabex.RALDERIA.DA.VehicleLocation.Insert(innerVehicle.Properties.VehicleID, intVehicleLocationEventID, m_objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID, Properties.EventDate.ToString(), m_objParkZoneRowBay.ParkZoneRow.ParkZone.ID, m_objParkZoneRowBay.BayLocation, objEventLogItem.Comments, "", Properties.LoadID, 0);

            int intStatusID;

            // Looks up a default status by its fixed code; with no matching row the status ID is
            // 0.
            using (SqlDataReader dr = (SqlDataReader)(Melsabex.RALDERIA.DA.Status.FetchByCode("010", ResultSetType.SqlDataReader)))
            {
                if (dr.HasRows && dr.Read())
                {
                    intStatusID = dr.ReplaceNull("fdStatusID", 0);
                }
                else
                {
                    intStatusID = 0;
                }
            }
            // A status ID set on the record overrides the default looked up above.
            Melsabex.RALDERIA.DA.VehicleStatus.Insert(innerVehicle.Properties.VehicleID, intVehicleLocationEventID, Properties.StatusID == 0 ? intStatusID : Properties.StatusID);
            Melsabex.RALDERIA.DA.LoadVehicle.UpdateLoadVehicleArrivalDepartureDate(Properties.LoadID, innerVehicle.Properties.VehicleID, dtmActualArrival.ToString("g"), "");

            // added for auto work order system
            Melsabex.RALDERIA.DA.VehicleWorkOrderItem.InsertDefaultOptions(innerVehicle.Properties.VehicleID, m_objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID);

            // Clears the vehicle's next destination only when it equals the location just arrived
            // at; another next destination is kept.
            if (Melsabex.RALDERIA.DA.Vehicle.SelectCurrentNextDestinationLocationID(innerVehicle.Properties.VehicleID) == m_objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID)
            {
                Melsabex.RALDERIA.DA.Vehicle.RemoveCurrentNextDestinationLocationID(innerVehicle.Properties.VehicleID);
            }

            // check if the arrived vehicle is a Damage Prevention vehicle
            int intpossessorID = 0;
            // A possessor ID above 0 means the vehicle on this load has a correlated possessor
            // record.
            intpossessorID = Melsabex.IDM.DA.Possessor.spPossessorIDSelectByVINFVSLoadID(innerVehicle.Properties.VIN, Properties.LoadID);

            if (intpossessorID > 0)
            {
                // the vehicle arrived in FVS is correlated by IDM, arrive this possessor also
                Melsabex.IDM.DA.Possessor.spPossessorArriveFromFVS(intpossessorID, objEventLogItem.m_intUserID, dtmActualArrival, Properties.LoadID, "FVS to Damage Prevention Integration. System correlated item was arrived in RALDERIA.");
            }

            //refresh object's bundled Business Entity from database so our objects are identical.
            Melsabex.RALDERIA.EltaVik.DA.LoadVehicle dal = new Melsabex.RALDERIA.EltaVik.DA.LoadVehicle();
            // Reloading overwrites every column in the entity, including the validated flags, with
            // the stored values.
            dal.getObjectInfo(this.Properties.LoadVehicleID, m_objLVBE);
            this.m_innerVehicle = null;
            this.m_innerVehicle = new Vehicle(this.Properties.VehicleID);
        }

        /// <summary>
        /// Opens the leg at its origin: logs an outgate event, inserts the location and status
        /// rows, may reroute the destination, sets the departure date and syncs the prebay, then
        /// reloads itself. DepartureIsValidated must be true, normally from validateDeparture or as
        /// set by AutoOutgate.
        /// </summary>
        public virtual void Depart(DateTime dtmActualDeparture, EventLogItem objEventLogItem)
        {
            if (Properties.DepartureIsValidated == false)
            {
                throw new Melsabex.Library.ValidationException("Must call validate departure before departing.");
            }

            PrepObjectForDeparture();
            m_objCurrentEventItem = objEventLogItem;


            // EventDate and WorkDate keep caller values and default to the departure time only
            // when unset.
            if (Properties.EventDate == DateTime.MinValue)
            {
                Properties.EventDate = dtmActualDeparture;
            }

            if (Properties.WorkDate == DateTime.MinValue)
            {
                Properties.WorkDate = dtmActualDeparture;
            }
            // Operator and shift are taken from the event item only when unset here and present
            // there; a shift of int.MinValue on the event item counts as absent.
            if (Properties.Operator == null)
            {
                if (objEventLogItem.m_Operator != null)
                {
                    Properties.Operator = objEventLogItem.m_Operator;
                }
            }
            if (Properties.Shift == 0)
            {
                if (objEventLogItem.m_Shift != int.MinValue)
                {
                    Properties.Shift = objEventLogItem.m_Shift;
                }
            }
            int outgateEventID = (int)Melsabex.RALDERIA.BO.Vehicle.LogEvent(EnumEvent.OutGate, innerVehicle.Properties.VehicleID, objEventLogItem.m_intUserID, Properties.Shift, Properties.WorkDate.ToString(), Properties.Operator, Properties.Driver, objEventLogItem.Comments, m_objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID, objEventLogItem.m_intEventSourceID, objEventLogItem.m_intEventSourceRecordID, Properties.EventDate.ToString());
            // The location row is written at the bay's location, which PrepObjectForDeparture set
            // to the origin when it had none, with the departure date in both date arguments; its
            // returned ID feeds the prebay sync below.
            int locationEventId = Melsabex.RALDERIA.DA.VehicleLocation.Insert(innerVehicle.Properties.VehicleID, outgateEventID, m_objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID, Properties.EventDate.ToString(), 0, "", objEventLogItem.Comments, Properties.EventDate.ToString(), 0, Properties.LoadID);
            Melsabex.RALDERIA.DA.VehicleStatus.Insert(innerVehicle.Properties.VehicleID, outgateEventID, 8);
            if (customerID == 0)//if this value does not exist, then we must read the load from database
            {
                using (Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities entity = new Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities())
                {

                    var loadResult = entity.spLoadSelect(Properties.LoadID).FirstOrDefault();
                    if (loadResult != null)
                    {
                        customerID = loadResult.fdCustomerID.ToValue<int>();
                    }

                }
            }
            // When an auto-update rule exists for the customer and origin, the destination is
            // taken from the vehicle's route definition and saved, but only when it is positive
            // and differs from the current one.
            if (Melsabex.RALDERIA.DA.LoadVehicle.LoadVehicleAutoUpdateSelectByCustomerIDLocationID(customerID, m_objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID) > 0)
            {
                int intDestinationLocationID = Melsabex.RALDERIA.DA.LoadVehicle.LoadVehicleDestinationSelectByRouteDefinition(innerVehicle.Properties.VehicleID);
                if (intDestinationLocationID > 0 && intDestinationLocationID != this.Properties.DestinationLocationID)
                {
                    Properties.DestinationLocationID = intDestinationLocationID;
                    this.Save();
                }
            }
            // The departure date goes in the second date argument; Arrive passes the arrival date
            // in the first.
            Melsabex.RALDERIA.DA.LoadVehicle.UpdateLoadVehicleArrivalDepartureDate(Properties.LoadID, innerVehicle.Properties.VehicleID, "", dtmActualDeparture.ToString("G"));
            Melsabex.RALDERIA.DA.ParkZoneRowBay.SyncVehicleLocationWithPrebay(innerVehicle.Properties.VehicleID, m_objParkZoneRowBay.ParkZoneRow.ParkZone.Location.ID, (int)EnumEvent.OutGate, "", locationEventId, outgateEventID, objEventLogItem.m_intEventSourceID, objEventLogItem.m_intEventSourceRecordID);

            //refresh object's bundled Business Entity from database so our objects are identical.
            Melsabex.RALDERIA.EltaVik.DA.LoadVehicle dal = new Melsabex.RALDERIA.EltaVik.DA.LoadVehicle();
            // Same reload as in Arrive, so the entity and the cached vehicle match the rows just
            // written.
            dal.getObjectInfo(this.Properties.LoadVehicleID, m_objLVBE);
            this.m_innerVehicle = null;
            this.m_innerVehicle = new Vehicle(this.Properties.VehicleID);

        }

        public virtual void SetLoadID(int intLoadID)
        {
            Properties.SetLoadID(intLoadID);
        }

        /// <summary>
        /// Changes and saves the vehicle record itself, not this load-vehicle row.
        /// </summary>
        public void AssignDealerInfoToVehicle(int intDealerID, int intShipToDealerID)
        {
            this.innerVehicle.Properties.ShipToLocationID = intShipToDealerID;
            this.innerVehicle.Properties.DealerID = intDealerID;
            this.innerVehicle.Save();
        }

        /// <summary>
        /// Inserts when the record has no key and updates otherwise, inside a scope that joins any
        /// open transaction. After an insert the row is read back, so columns filled by the
        /// database appear on Properties; an insert that returns no positive key throws and the
        /// scope is left without Complete.
        /// </summary>
        public virtual void Save()
        {
            Melsabex.RALDERIA.EltaVik.DA.LoadVehicle dal = new Melsabex.RALDERIA.EltaVik.DA.LoadVehicle();
            using (TxScope tx = new TxScope(TransactionScopeOption.Required))
            {
                if (Properties.LoadVehicleID == 0)
                {
                    validateInsert();
                    int intLoadVehicleId = dal.Insert(Properties);
                    if (intLoadVehicleId > 0)
                    {
                        Properties.SetLoadVehicleID(intLoadVehicleId);
                        dal.getObjectInfo(intLoadVehicleId, m_objLVBE);
                    }
                    else
                    {
                        throw new Exception("Error Occurred, unable to insert Load Vehicle");
                    }
                }
                else
                {
                    dal.Update(Properties);
                }
                tx.Complete();
            }
        }

        /// <summary>
        /// Saves with the given event log item as the current one.
        /// </summary>
        public virtual void Save(EventLogItem objEventLogItem)
        {
            m_objCurrentEventItem = objEventLogItem;
            Save();
        }

        /// <summary>
        /// An insert needs both a vehicle and a load; 0 in either is rejected before the database
        /// is touched.
        /// </summary>
        private void validateInsert()
        {

            if (Properties.VehicleID == 0)
            {
                throw new System.ArgumentNullException("VehicleID");
            }
            if (Properties.LoadID == 0)
            {
                throw new System.ArgumentNullException("LoadID");
            }
        }

        /// <summary>
        /// Reloads the stored row into Properties by its current key, dropping unsaved changes in
        /// memory.
        /// </summary>
        public virtual void refreshLoadVehicleProperties()
        {
            Melsabex.RALDERIA.EltaVik.DA.LoadVehicle dal = new Melsabex.RALDERIA.EltaVik.DA.LoadVehicle();
            Properties.SetLoadVehicleID(Properties.LoadVehicleID);
            dal.getObjectInfo(Properties.LoadVehicleID, Properties);
        }
    }
}

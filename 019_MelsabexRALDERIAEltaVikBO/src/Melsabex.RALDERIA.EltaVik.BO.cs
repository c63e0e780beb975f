/*
 * Defines loads of vehicles, a vehicle type with stricter edit rules, and lookups for the event
 * log. CarrierLoad creates its entity, shares that same instance with the base class and fills it
 * through a data-access object, by load ID or by load number, mode and customer. AdministratorLoad
 * accepts only AdministratorLoadVehicle items and validates them before passing them to the base
 * add. Its resend methods read vehicle events for the load through one entity context and insert
 * one pre-stage row per vehicle through a second context. AdministratorLoadVehicle.Save checks and
 * logs changes to the destination and actual dates against the stored row before it calls the base
 * save.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Melsabex.Transactions;
using Melsabex.RALDERIA.DA;
using Melsabex.RALDERIA.EltaVik.DA;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.Library;
using Melsabex.Common;
using Melsabex.RALDERIA.BO;
using Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.BusinessEntity;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    /// <summary>
    /// A Load whose vehicles are placed into it by a service provider.
    /// </summary>
    public class CarrierLoad : Load
    {
        /// <summary>
        /// Carrier-specific entity; each constructor assigns this same instance to base.Properties,
        /// so the base class and this class always read and write one object.
        /// </summary>
        private BusinessEntity.CarrierLoad m_Properties;
        /// <summary>
        /// Set only by the load-number constructor; it stays null when the other constructors are
        /// used.
        /// </summary>
        private Customer customer;

        /// <summary>
        /// Hides the base Properties with the carrier type; the setter does not touch
        /// base.Properties, which is why each constructor sets both explicitly.
        /// </summary>
        public new BusinessEntity.CarrierLoad Properties
        {
            get { return m_Properties; }
            set { m_Properties = value; }
        }

        public CarrierLoad()
        {
            Properties = new BusinessEntity.CarrierLoad();
            base.Properties = Properties; //cast to base.  Properties locked & loaded
        }

        /// <summary>
        /// The order matters: the entity is created and shared with the base first, then its load
        /// ID is set and the DA object fills it, and the vehicle collection is populated only after
        /// the properties have been read.
        /// </summary>
        public CarrierLoad(int intLoadID)
        {
            Properties = new BusinessEntity.CarrierLoad();
            base.Properties = Properties; //cast to base.  Properties locked & loaded
            //now lock the property IDs in for the base Load properties
            m_Properties.setLoadID(intLoadID);
            //Create DA object instance
            DA.Load objDALoad = new DA.Load();
            //Retrieve all properties from database
            objDALoad.getObjectInfo(intLoadID, m_Properties);
            base.populateLoadVehicleCollection();
        }

        /// <summary>
        /// The customer is loaded from CustomerID, and its Properties.CustomerID is what is passed
        /// to the lookup. The lookup returns the matching load ID, where 0 means no match. Example:
        /// a return of 0 leaves the entity as the first fill produced and loads no vehicles; a
        /// return of 1234 sets ID 1234, refills by ID and populates the vehicles.
        /// </summary>
        public CarrierLoad(string loadNumber, int transportationModeID, int CustomerID)
        {
            int loadID = 0;
            customer = new Customer(CustomerID);

            Properties = new BusinessEntity.CarrierLoad();
            base.Properties = Properties; //cast to base.  Properties locked & loaded
            //Create DA object instance
            DA.Load objDALoad = new DA.Load();
            //Retrieve all properties from database
            loadID = objDALoad.getObjectInfo(loadNumber, transportationModeID, customer.Properties.CustomerID, m_Properties);

            //if there is no loadID, ie, brand new
            //otherwise, lock retrieve all the data for the base Load class if there IS a loadID
            if (loadID != 0)
            {
                m_Properties.setLoadID(loadID);
                // The second fill by ID follows the same path as the int constructor, so the
                // by-number and by-ID loads end in the same state.
                DA.Load objDAload2 = new DA.Load();
                objDAload2.getObjectInfo(loadID, m_Properties);
                base.populateLoadVehicleCollection();
            }
        }

    }

    /// <summary>
    /// A Load that use customer account permissions to place vehicles into it.
    /// </summary>
    public class AdministratorLoad : Load
    {
        /// <summary>
        /// These constructors pass straight through to the matching Load constructors and add no
        /// state of their own.
        /// </summary>
        public AdministratorLoad() : base() { }
        public AdministratorLoad(int intLoadID) : base(intLoadID) { }

        public AdministratorLoad(int intLoadID, bool loadVehiclesLazy) : base(intLoadID, loadVehiclesLazy) { }
        public AdministratorLoad(string transportationName1, int transportationModeID) : base(transportationName1, transportationModeID) { }
        /// <summary>
        /// The general add method.  Requires the LoadVehicle already be approriately cast to the needed LoadProperty object (CarrierLoadProperty or AdminstratorLoadProperty).
        /// </summary>
        /// <param name="item">The load vehicle to be cast one or the other of the LoadVehicleTypes</param>
        /// <returns></returns>
        public override int Add(LoadVehicle item)
        {

            AdministratorLoadVehicle adminLV = new AdministratorLoadVehicle(item.Type);
            Type generalType = typeof(AdministratorLoadVehicle);

            // Exact type equality is used rather than "is", so a derived vehicle type fails this
            // check.
            if (item.GetType().Equals(generalType))
            {
                //sets some base values used in all types of Loads
                if (!item.Properties.AddToLoadValidated)
                {
                    item.validateAdditionToLoad(this.Properties.LoadID);
                }
                if (item.Properties.AddToLoadValidated)
                {
                    return base.Add(item);
                }
                else
                {
                    throw new LoadVehicleAdditionValidationException(item.innerVehicle.Properties.VIN, 0, "Generic LV could not be added to loadID: " + this.Properties.LoadID + " Did not pass Generic specific validation");
                }

            }
            else
            {
                throw new LoadVehicleAdditionValidationException(item.innerVehicle.Properties.VIN, 0, "May only add type AdministratorLoadVehicle to an Administrator Load.");
            }
        }

        /// <summary>
        /// Same checks as Add, except that it delegates to base.AddThreadSafe; a change to either
        /// method should be made to both.
        /// </summary>
        public override int AddThreadSafe(LoadVehicle item)
        {
            AdministratorLoadVehicle adminLV = new AdministratorLoadVehicle(item.Type);
            Type generalType = typeof(AdministratorLoadVehicle);

            if (item.GetType().Equals(generalType))
            {
                //sets some base values used in all types of Loads
                if (!item.Properties.AddToLoadValidated)
                {
                    item.validateAdditionToLoad(this.Properties.LoadID);
                }
                if (item.Properties.AddToLoadValidated)
                {
                    return base.AddThreadSafe(item);
                }
                else
                {

                    throw new LoadVehicleAdditionValidationException(item.innerVehicle.Properties.VIN, 0, "Generic LV could not be added to loadID: " + this.Properties.LoadID + " Did not pass Generic specific validation");
                }

            }
            else
            {
                throw new LoadVehicleAdditionValidationException(item.innerVehicle.Properties.VIN, 0, "May only add type AdmnistratorLV to an Admministrator Load.");
            }
        }

        /// <summary>
        ///  Load property setter.  When casting an AdminLoad from a Load, this will set the AdminLoad Properties to the casted Load 
        /// </summary>
        /// <param name="objLoadBaseProperties"></param>
        public void setBaseProperties(BusinessEntity.Load objLoadBaseProperties)
        {
            this.Properties = objLoadBaseProperties;
            this.populateLoadVehicleCollection();
        }

        /// <summary>
        /// Load property setter.  When casting an AdminLoad from a Load, this will set the AdminLoad Properties to the casted Load 
        /// </summary>
        /// <param name="objLoadBaseProperties"></param>
        public void setBaseProperties(BusinessEntity.Load objLoadBaseProperties, bool lazyLoadVehicles)
        {
            this.Properties = objLoadBaseProperties;
            if (!lazyLoadVehicles)
            {
                this.populateLoadVehicleCollection();
            }
        }

        /// <summary>
        /// Updates the load instructions (travel directions)
        /// </summary>
        /// <param name="loadInstructions"></param>
        public void UpdateLoadInstructions(string loadInstructions)
        {
            using (RALDERIAEntities ef = new RALDERIAEntities())
            {
                // Runs the update procedure for this load's ID; the value it returns is read but
                // not used.
                int? ef_ret = ef.spLoadUpdateLoadInstructions(this.Properties.LoadID, loadInstructions).FirstOrDefault();

            }
        }

        /// <summary>
        /// Returns the incremented BOL number
        /// </summary>
        /// <param name="description">BOLCurrentNumberDescription, 'BOL','SID';</param>
        /// <param name="locationID"></param>
        /// <param name="year"></param>
        /// <returns></returns>
        public int SelectBOLCurrentNumber(string description, int locationID, int year)
        {
            using (RALDERIAEntities ef = new RALDERIAEntities())
            {
                int? ef_bol_cur_num = ef.dbo_spBOLCurrentNumberSelectByDescription(description, locationID, year).FirstOrDefault();
                return ef_bol_cur_num.Value;
            }
        }

        public void ResendEDI404()
        {
            using (RALDERIAEntities ef = new RALDERIAEntities())
            {
                // ToList reads all of the events before the second context issues any insert, so
                // the two contexts never have a result open at the same time. An empty list
                // inserts nothing and raises no error.
                List<edi_spLoadFetchOutgateVehicleEvents_Result> resultset = ef.edi_spLoadFetchOutgateVehicleEvents(this.Properties.LoadID).ToList();

                using (EDIFVSCMSEntities efe = new EDIFVSCMSEntities())
                {
                    foreach (edi_spLoadFetchOutgateVehicleEvents_Result vehicle in resultset)
                    {
                        // One pre-stage insert per vehicle, built from its vehicle ID, its outgate
                        // event and this load's ID; the return value is not used.
                        int? exportInsert404 = efe.export_spRailCarrierShipmentInformation404PreStageInsert(vehicle.fdVehicleID, vehicle.fdOutgateEvent, this.Properties.LoadID).FirstOrDefault();

                    }
                }
            }
        }

        public void ResendEDI520()
        {
            using (RALDERIAEntities ef = new RALDERIAEntities())
            {
                // Same outgate-event query as ResendEDI404; only the pre-stage procedure called
                // for each vehicle differs.
                List<edi_spLoadFetchOutgateVehicleEvents_Result> resultset = ef.edi_spLoadFetchOutgateVehicleEvents(this.Properties.LoadID).ToList();

                using (EDIFVSCMSEntities efe = new EDIFVSCMSEntities())
                {
                    foreach (edi_spLoadFetchOutgateVehicleEvents_Result vehicle in resultset)
                    {
                        int? exportInsert520 = efe.export_spTalvedex520PreStageInsert(vehicle.fdVehicleID, vehicle.fdOutgateEvent, this.Properties.LoadID).FirstOrDefault();

                    }
                }
            }
        }

        public void ResendEDIArticle23()
        {
            using (RALDERIAEntities ef = new RALDERIAEntities())
            {
                // Unlike the other resend methods, this one reads put-VIN-on-load events rather
                // than outgate events.
                List<edi_spLoadFetchPutVINonLoadVehicleEventsByLoadID_Result> resultset = ef.edi_spLoadFetchPutVINonLoadVehicleEventsByLoadID(this.Properties.LoadID).ToList();

                using (EDIFVSCMSEntities efe = new EDIFVSCMSEntities())
                {
                    foreach (edi_spLoadFetchPutVINonLoadVehicleEventsByLoadID_Result vehicle in resultset)
                    {
                        int? exportInsertArt23 = efe.export_spSelrozoDeMexicoArticle23PreStageInsert(vehicle.fdVehicleID, vehicle.fdPutVINonLoadEvent, this.Properties.LoadID).FirstOrDefault();

                    }
                }
            }
        }

        public void ResendEDIClearCustoms()
        {
            using (RALDERIAEntities ef = new RALDERIAEntities())
            {
                List<edi_spLoadFetchOutgateVehicleEvents_Result> resultset = ef.edi_spLoadFetchOutgateVehicleEvents(this.Properties.LoadID).ToList();

                using (EDIFVSCMSEntities efe = new EDIFVSCMSEntities())
                {
                    foreach (edi_spLoadFetchOutgateVehicleEvents_Result vehicle in resultset)
                    {
                        // Passes a fixed "FILE04" code and the whole VIN, along with the IDs; this
                        // procedure returns a decimal rather than an int.
                        decimal? exportInsertFILE04 = efe.export_spSelrozoDeMexicoPreStageTableInsert("FILE04", vehicle.fdWholeVIN, vehicle.fdVehicleID, vehicle.fdOutgateEvent, this.Properties.LoadID).FirstOrDefault();

                    }
                }
            }
        }

        /// <summary>
        /// Logs the removal event and then deletes the vehicle from the load, both inside one scope
        /// opened with TransactionScopeOption.Required. Complete is reached only if both calls
        /// return without throwing.
        /// </summary>
        public static void RemoveLoadVehicleThreadSafe(int loadID, int vehicleID, string VIN, DateTime? actualDepartureDate, EventLogItem objEL)
        {
            using (TxScope ts = new TxScope(System.Transactions.TransactionScopeOption.Required))
            {
                // A work date equal to DateTime.MinValue counts as unset, and DateTime.Now is used
                // instead for both date arguments. Each date is passed as a string formatted by
                // ToString.
                int ret_logEvt = (int)Melsabex.RALDERIA.BO.Vehicle.LogEvent(EnumEvent.REMOVEDFROMLOAD, vehicleID, objEL.m_intUserID, 1, objEL.m_dtmWorkDate == DateTime.MinValue ? DateTime.Now.ToString() : objEL.m_dtmWorkDate.ToString(), String.Empty, String.Empty, String.Empty, 0, objEL.m_intEventSourceID, objEL.m_intEventSourceRecordID, objEL.m_dtmWorkDate == DateTime.MinValue ? DateTime.Now.ToString() : objEL.m_dtmWorkDate.ToString());
                using (RALDERIAEntities efEltavik = new RALDERIAEntities())
                {
                    int? ret_spDelVIN = efEltavik.spLoadVehicleDeleteVINFromLoad(loadID, vehicleID).FirstOrDefault();
                }
                ts.Complete();
            }
        }

        public void ResendEDIICL24()
        {
            using (RALDERIAEntities ef = new RALDERIAEntities())
            {
                // Same read-then-insert pattern as the other outgate-based resend methods.
                List<edi_spLoadFetchOutgateVehicleEvents_Result> resultset = ef.edi_spLoadFetchOutgateVehicleEvents(this.Properties.LoadID).ToList();

                using (EDIFVSCMSEntities efe = new EDIFVSCMSEntities())
                {
                    foreach (edi_spLoadFetchOutgateVehicleEvents_Result vehicle in resultset)
                    {
                        int? exportInsertICL = efe.export_spICLR24PreStageInsert(vehicle.fdVehicleID, vehicle.fdOutgateEvent, this.Properties.LoadID).FirstOrDefault();

                    }
                }
            }
        }

        public void ResendIndiaCSV()
        {
            // Unlike the other resend methods, this one uses the in-memory vehicle collection
            // rather than a database query, and it throws ValidationException when that collection
            // is empty.
            if (this.List.Count == 0)
            {
                throw new Melsabex.Library.ValidationException("There are no vehicles on the load to resend.");
            }

            foreach (LoadVehicle vehicle in this.List)
            {
                 using (EDIFVSCMSEntities efe = new EDIFVSCMSEntities())
                 {
                     // A new context is opened for each vehicle. A null result becomes 0 through
                     // ??, and the value is not used.
                     decimal indiaCSV = efe.export_spIndiaAutoDumpLoadStageInsert(this.Properties.LoadID, vehicle.innerVehicle.Properties.ManufacturerID, this.Properties.CarrierID, null, vehicle.Properties.VehicleID).FirstOrDefault() ?? 0;

                 }
            }
        }
    }

   

    /// <summary>
    /// Class and Vehicle level validation and functionality for how to remove rules with Load Vehicles added by Administrators.
    /// </summary>
    public class AdministratorLoadVehicle : LoadVehicle
    {

        public AdministratorLoadVehicle(LoadVehicleType enumLoadVehicleType)
            : base(enumLoadVehicleType)
        {
        }

        public AdministratorLoadVehicle(int intLoadVehicleID, LoadVehicleType enumLoadVehicleType)
            : base(intLoadVehicleID, enumLoadVehicleType)
        { 
        }

        /// <summary>
        /// Removal is never blocked for these vehicles.
        /// </summary>
        public override bool validateRemovalFromLoad(int intLoadID)
        {
            return true;
        }

        public override void Save(EventLogItem objEvLogItem)
        {
            // Only do this for existing vehicles - new vehicles are added to the list AFTER they are saved
            // Note that this particular class does not have a generic Save(user) version
            if (this.Properties.LoadVehicleID != 0)
            {
                // The scope is opened with RequiresNew, so the location update and its events are
                // completed in a scope of their own before base.Save runs.
                using (TxScope ts = new TxScope(System.Transactions.TransactionScopeOption.RequiresNew))
                {
                    // Re-reads the stored row by LoadVehicleID, always as LoadVehicleType.CLASSIC,
                    // to get the current values that the in-memory properties are compared with.
                    AdministratorLoadVehicle oldValues = new AdministratorLoadVehicle(this.Properties.LoadVehicleID, LoadVehicleType.CLASSIC);

                    DateTime newActualArrival = this.Properties.ActualArrivalDate;
                    DateTime newActualDeparture = this.Properties.ActualDepartureDate;
                    int newDestinationID = this.Properties.DestinationLocationID;

                    DateTime currentActualArrival = oldValues.Properties.ActualArrivalDate;
                    DateTime currentActualDeparture = oldValues.Properties.ActualDepartureDate;
                    int currentDestinationID = oldValues.Properties.DestinationLocationID;

                    // With a null log item nothing is compared or logged, and only base.Save runs.
                    if (objEvLogItem != null)
                    {
                        // Only destination, actual arrival and actual departure are compared;
                        // changes to any other field go straight to base.Save.
                        if (newDestinationID != currentDestinationID || newActualArrival != currentActualArrival || newActualDeparture != currentActualDeparture)
                        {
                            validateVehicleUpdate(currentActualArrival, currentActualDeparture, newActualArrival, newActualDeparture);
                            updateVehicleLocation(currentDestinationID, currentActualArrival, currentActualDeparture, newDestinationID, newActualArrival, newActualDeparture, objEvLogItem);
                        }
                    }
                    ts.Complete();
                }
            }
            
            // We always do this
            base.Save(objEvLogItem);
        }

        /// <summary>
        /// Validate whether the vehicle's actual dates still exist so we don't remove them
        /// </summary>
        /// <param name="currentActualArrival"></param>
        /// <param name="currentActualDeparture"></param>
        /// <param name="newActualArrival"></param>
        /// <param name="newActualDeparture"></param>
        private void validateVehicleUpdate(DateTime currentActualArrival, DateTime currentActualDeparture, DateTime newActualArrival, DateTime newActualDeparture)
        {
            // A date may change only if a current value exists. Example: a stored departure of
            // MinValue with any new value throws; a set date cleared to MinValue passes this
            // check. Departure is checked before arrival, so if both are invalid the departure
            // message is the one thrown.
            if (currentActualDeparture != newActualDeparture)
            {
                if (currentActualDeparture == DateTime.MinValue)
                {
                    throw new ValidationException("Vehicle has not departed yet, so the actual departure date cannot be altered.");
                }
            }
            if (currentActualArrival != newActualArrival)
            {
                if (currentActualArrival == DateTime.MinValue)
                {
                    throw new ValidationException("Vehicle has not arrived yet, so the actual arrival date cannot be altered.");
                }
            }
        }

        /// <summary>
        /// Update the vehicle's location
        /// </summary>
        /// <param name="currentDestinationID"></param>
        /// <param name="currentActualArrival"></param>
        /// <param name="currentActualDeparture"></param>
        /// <param name="newDestinationID"></param>
        /// <param name="newActualArrival"></param>
        /// <param name="newActualDeparture"></param>
        private void updateVehicleLocation(int currentDestinationID, DateTime currentActualArrival, DateTime currentActualDeparture, int newDestinationID, DateTime newActualArrival, DateTime newActualDeparture, EventLogItem objEvLogItem)
        {
            // eventDescription is overwritten in each block and is only used by the log call that
            // follows it.
            string eventDescription = "";
            // Starts as the current destination. It switches to the new one only if the
            // destination changed and an arrival date exists. Example: current 10, new 12, arrival
            // set gives 12 for the date events and the location update; with no arrival, 10 is
            // kept.
            int locationID = currentDestinationID;
            // MinValue becomes an empty string, so an unset date is passed to the location update
            // as "".
            string sActualArrival = currentActualArrival == DateTime.MinValue ? "" : currentActualArrival.ToString();
            string sActualDeparture = currentActualDeparture == DateTime.MinValue ? "" : currentActualDeparture.ToString();

            if (currentDestinationID != newDestinationID)
            {
                eventDescription = string.Format("Destination changed: from {0} to {1}", currentDestinationID, newDestinationID);
                // Events are dated DateTime.Today, not the log item's work date, and this call
                // passes 0 where the removal event passes 1.
                Melsabex.RALDERIA.BO.Vehicle.LogEvent(EnumEvent.ADMINCHANGEDESTINATION, this.Properties.VehicleID, objEvLogItem.m_intUserID, 0, null, null, null, eventDescription, newDestinationID, objEvLogItem.m_intEventSourceID, objEvLogItem.m_intEventSourceRecordID, DateTime.Today.ToString());
                // When the vehicle is on the road, the ID of the location reported in Vehicle_Location will 
                // be null, but all of the dates will be set, so we're going to enter this guy.
                if (currentActualArrival != DateTime.MinValue)
                {
                    locationID = newDestinationID;
                }
            }
            if (currentActualArrival != newActualArrival)
            {
                eventDescription = string.Format("Actual arrival date changed: from {0} to {1}", currentActualArrival, newActualArrival);
                Melsabex.RALDERIA.BO.Vehicle.LogEvent(EnumEvent.ADMINCHANGEARRIVALDATE, this.Properties.VehicleID, objEvLogItem.m_intUserID, 0, null, null, null, eventDescription, locationID, objEvLogItem.m_intEventSourceID, objEvLogItem.m_intEventSourceRecordID, DateTime.Today.ToString());
                // The new value replaces the string only when the date changed; otherwise the
                // current value, or "", is passed on.
                sActualArrival = newActualArrival.ToString();
            }
            if (currentActualDeparture != newActualDeparture)
            {
                eventDescription = string.Format("Actual departure date changed: from {0} to {1}", currentActualDeparture, newActualDeparture);
                Melsabex.RALDERIA.BO.Vehicle.LogEvent(EnumEvent.ADMINCHANGEDEPARTUREDATE, this.Properties.VehicleID, objEvLogItem.m_intUserID, 0, null, null, null, eventDescription, locationID, objEvLogItem.m_intEventSourceID, objEvLogItem.m_intEventSourceRecordID, DateTime.Today.ToString());
                sActualDeparture = newActualDeparture.ToString();
            }

            // The strings are already strings, so the ToString calls return them as they are.
            Melsabex.RALDERIA.DA.VehicleLocation.Update(this.Properties.VehicleID, this.Properties.LoadID, locationID, sActualArrival.ToString(), sActualDeparture.ToString());
        }

        public override void validateAdditionToLoad(int intLoadID)
        {
            // Marks the item as valid for any load ID without checking anything; Add and
            // AddThreadSafe rely on this flag.
            this.Properties.AddToLoadValidated = true;
        }

        public override void setBaseProperties(BusinessEntity.LoadVehicle objLVBase)
        {
            // Replaces the base entity only; it does not touch the vehicle properties of any load.
            base.Properties = objLVBase;
        }
    }

    /// <summary>
    /// Static read wrappers; ToList reads all rows before the context is disposed at the end of the
    /// using block.
    /// </summary>
    public class Log_EntityEvent
    {
        public static List<spEntityEventsFetchAllByEntityTypeCodeEntityID_Result> FetchEventsByEntityCodeEntityID(string entityTypeCode, int entityID)
        {
            using (RALDERIAEntities efEltavik = new RALDERIAEntities())
            {
                return efEltavik.log_spEntityEventsFetchAllByEntityTypeCodeEntityID(entityTypeCode, entityID).ToList();
            }
        }

        public static List<spEntityEventFieldsFetchByEntityEventID_Result> FetchEventFieldsByEntityEventID(int entityEventID)
        {
            using (RALDERIAEntities efEltavik = new RALDERIAEntities())
            {
                return efEltavik.log_spEntityEventFieldsFetchByEntityEventID(entityEventID).ToList();
            }
        }
    }

    /// <summary>
    /// Data holder; its only behavior here is the equality that Log_EntityFieldComparer defines
    /// over ID, EntityTypeID and FieldName.
    /// </summary>
    public class Log_EntityField
    {
        public int ID { get; set; }
        public List<string> EventCodes { get; set; }
        public string ObjectKey { get; set; }
        public int EntityTypeID { get; set; }
        public string FieldName { get; set; }
        public string DisplayFieldName { get; set; }
        public string InitialValue { get; set; }
        public string CurrentValue { get; set; }
    }

    public class Log_EntityFieldComparer : System.Collections.Generic.IEqualityComparer<Log_EntityField>
    {
        public bool Equals(Log_EntityField left, Log_EntityField right)
        {
            if (left == null && right == null)
            { return true; } // both objects are the same
            else if (left == null || right == null)
            { return false; } // one object is null
            else
            {
                // Two fields are equal if they share an ID, or if they share an entity type and a
                // field name. Example: A(ID 1, type 3, "Status") equals B(ID 2, type 3, "Status")
                // and C(ID 1, type 4, "X"), yet B does not equal C. So which items Distinct keeps
                // depends on their order.
                return (left.ID == right.ID)
                    || (left.EntityTypeID == right.EntityTypeID && left.FieldName == right.FieldName);
            }
        }

        /// <summary>
        /// With a constant hash every item falls into one bucket, so hashed collections compare
        /// each pair through Equals.
        /// </summary>
        public int GetHashCode(Log_EntityField obj)
        {
            // Equals matches on either of two keys, so only a shared hash code agrees with it.
            return 0;
        }
    }

    public class Log_Event
    {
        public int ID { get; private set; }
        public string EventCode { get; private set; }
        public string Event { get; set; }
        public string Description { get; set; }
        public Boolean Active { get; set; }
        public DateTime CreateDate { get; set; }

        /// <summary>
        /// Takes the values from the first row the code lookup returns; ID and EventCode have
        /// private setters, so they are fixed once the constructor finishes.
        /// </summary>
        public Log_Event(string eventCode)
        {
            this.EventCode = eventCode;
            using (RALDERIAEntities efEltavik = new RALDERIAEntities())
            {
                spEventFetchByCode_Result details = efEltavik.log_spEventFetchByCode(eventCode).FirstOrDefault();
                this.ID = details.fdEventID;
                this.Event = details.fdEvent;
                this.Description = details.fdDescription;
                this.CreateDate = details.fdCreateDate;
                this.Active = details.fdActive;
            }
        }
    }

    public class Log_EventSource
    {
        public int ID { get; private set; }
        public string EventSourceCode { get; private set; }
        public int UserID { get; set; }
        public DateTime EventDate { get; set; }
        public int EventSourceRecordID { get; set; }
        public string EventSourceDescription { get; set; }
        public string EventSourceDetails { get; set; }
        public string EventSource { get; set; }

        /// <summary>
        /// Stores the values given by the caller first, then fills in ID, EventSource and
        /// EventSourceDescription from the lookup by code. An unknown code throws an Exception
        /// whose message contains the code.
        /// </summary>
        public Log_EventSource(string eventSourceCode, int userID, DateTime eventDate, int eventSourceRecordID, string eventSourceDetails)
        {
            this.EventSourceCode = eventSourceCode;
            this.UserID = userID;
            this.EventDate = eventDate;
            this.EventSourceRecordID = eventSourceRecordID;
            this.EventSourceDetails = eventSourceDetails;
            using (RALDERIAEntities efEltavik = new RALDERIAEntities())
            {
                spEventSourceFetchByCode_Result eventSource = efEltavik.log_spEventSourceFetchByCode(this.EventSourceCode).FirstOrDefault();
                if (eventSource == null)
                {
                    throw new Exception("Unable to find an EventSource matching code:"+this.EventSourceCode);
                }
                this.ID = eventSource.fdEventSourceID;
                this.EventSource = eventSource.fdEventSource;
                this.EventSourceDescription = eventSource.fdDescription;
            }
        }
    }
}

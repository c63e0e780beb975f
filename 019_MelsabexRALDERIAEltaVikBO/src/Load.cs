/*
 * Abstract load that is itself the collection of its load vehicles and also carries a property
 * object for the load header. Constructors either read the header by ID, usually rebuilding the
 * vehicle list from the database, or insert a new load from a name and transport mode. Add
 * validates a vehicle, logs its begin-load event, links it to the load, saves it and then appends
 * it. Remove and Delete log a cancel event and delete rows through the data layer. Add, Remove,
 * Delete, Arrive, Depart and Save each wrap their database work in a TxScope that is completed
 * only after all of its steps succeed.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Melsabex.RALDERIA.BO;
using Melsabex.RALDERIA.EltaVik.DA;
using Melsabex.Library;
using System.Data.SqlClient;
using Melsabex.RALDERIA.DA;
using Txns = Melsabex.Transactions;
using Melsabex.Transactions;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    /// <summary>
    /// The vehicles live in the inherited List. The indexer, Contains, IndexOf and CopyTo below
    /// work directly on that List.
    /// </summary>
    public abstract class Load : LoadVehicleCollection, ILoad
    {
        #region Class Properties
        /// <summary>
        /// Header property object. BelviriaLoad hides Properties with its own field, so code in
        /// this class reads only this field.
        /// </summary>
        private Melsabex.RALDERIA.EltaVik.BusinessEntity.Load m_objProperties;
        public Melsabex.RALDERIA.EltaVik.BusinessEntity.Load Properties
        {
            get { return m_objProperties; }
            set { m_objProperties = value; }
        }
        #endregion

        #region Public Functions
        /// <summary>
        /// DateTime.MinValue marks an unset date. An empty list returns true, because no vehicle
        /// without an arrival date is found.
        /// </summary>
        public bool IsArrivedCompletely()
        {
            foreach(LoadVehicle lv in this.List)
            {
                if(lv.Properties.ActualArrivalDate.Equals(DateTime.MinValue))
                    return false;
            }
            return true;
        }
        /// <summary>
        /// An empty list returns false. One arrived vehicle is enough for true, so a fully arrived
        /// load also counts as partially arrived.
        /// </summary>
        public bool IsArrivedPartially()
        {
            foreach(LoadVehicle lv in this.List)
            {
                if(!lv.Properties.ActualArrivalDate.Equals(DateTime.MinValue))
                    return true;
            }
            return false;
        }
        #endregion
        
        #region Constructors
        public Load()
        {
            m_objProperties = new Melsabex.RALDERIA.EltaVik.BusinessEntity.Load();

        }

        /// <summary>
        /// Sets the ID before getObjectInfo fills the rest for that ID. The list is then built
        /// through the virtual populate method, so a subclass override runs here.
        /// </summary>
        public Load(int intLoadID):this()
        {
            Melsabex.RALDERIA.EltaVik.DA.Load objLoadDA = new Melsabex.RALDERIA.EltaVik.DA.Load();
            this.m_objProperties.setLoadID(intLoadID);
            objLoadDA.getObjectInfo(intLoadID, this.m_objProperties);
            this.populateLoadVehicleCollection();
        }

        /// <summary>
        /// When lazy, the vehicle list is left empty; callers that read List must populate it themselves.
        /// </summary>
        public Load(int intLoadID, bool loadVehiclesLazy):this()
        {
            Melsabex.RALDERIA.EltaVik.DA.Load objLoadDA = new Melsabex.RALDERIA.EltaVik.DA.Load();
            this.m_objProperties.setLoadID(intLoadID);
            objLoadDA.getObjectInfo(intLoadID, this.m_objProperties);
            if (!loadVehiclesLazy)
                this.populateLoadVehicleCollection();
        }

        /// <summary>
        /// Creates and inserts a new load at once. Save runs inside the constructor, so the
        /// database ID is filled before the object is returned, and a failed insert throws out of
        /// the constructor.
        /// </summary>
        public Load(string transportationName1, int transportationModeID):this()
        {
            
            this.m_objProperties.LoadName = transportationName1;
            this.m_objProperties.TransportationModeID = transportationModeID;

            this.Save();
        }
        #endregion
        #region Public Functions
        /// <summary>
        /// Clears the list and rebuilds it from the load-vehicle rows for the current LoadID,
        /// creating one GenericLoadVehicle per row, which loads itself by ID.
        /// </summary>
        protected virtual void populateLoadVehicleCollection()
        {
            this.List.Clear();
            using (System.Data.IDataReader objDataReader = new Melsabex.RALDERIA.EltaVik.DA.Load().getLoadVehicleList(this.Properties.LoadID))
            {
                while (objDataReader.Read())
                {
                    GenericLoadVehicle objLoadVehicle = new GenericLoadVehicle(Melsabex.Library.Extensions.ReplaceNull<int>(objDataReader, "fdLoadVehicleID"), LoadVehicleType.CLASSIC);
                    // A row whose LoadVehicleID is already in the list is skipped, so duplicate
                    // rows give a single entry.
                    if (this.getByLoadVehicleID(Melsabex.Library.Extensions.ReplaceNull<int>(objDataReader, "fdLoadVehicleID")) == null)
                        this.List.Add(objLoadVehicle);
                }
            }
        }
        /// <summary>
        /// Uses the list as it is in memory, with no reload. It throws when the list is empty. It
        /// validates each vehicle whose ArrivalIsValidated flag is false and then calls Arrive on
        /// every vehicle, including ones that have already arrived.
        /// </summary>
        public virtual void Arrive(DateTime dtActualArrivalTime, EventLogItem objEventLogItem)
        {
            if (this.List.Count == 0)
                    throw new Exception("Load " + this.Properties.LoadID + " does not have any vehicles on it.");


            using (TxScope tx = new TxScope())
            {
                foreach (LoadVehicle objLoadVehicleInner in this.List)
                {
                    if (!objLoadVehicleInner.Properties.ArrivalIsValidated)
                        objLoadVehicleInner.validateArrival(dtActualArrivalTime, objEventLogItem);
                    objLoadVehicleInner.Arrive(dtActualArrivalTime, objEventLogItem);
                }
                tx.Complete();
            }
        }
        public virtual void Depart(DateTime dtActualDepartureTime, EventLogItem objEventLogItem)
        {
            // Reloads the list from the database first, so vehicles held only in memory are
            // dropped before departing.
            populateLoadVehicleCollection();
            if (this.List.Count == 0)
                    throw new Exception("Load " + this.Properties.LoadID + " does not have any vehicles on it.");

            using (TxScope tx = new TxScope())
            {
                foreach (LoadVehicle objLoadVehicleInner in this.List)
                {
                    // Vehicles that already have a departure date are skipped, so a second call
                    // departs each vehicle only once.
                    if (objLoadVehicleInner.Properties.ActualDepartureDate.Equals(DateTime.MinValue))
                    {
                        if (!objLoadVehicleInner.Properties.DepartureIsValidated)
                            objLoadVehicleInner.validateDeparture(dtActualDepartureTime, objEventLogItem);

                        // A validateDeparture that returns without setting DepartureIsValidated
                        // stops the whole departure here, and the scope is left uncompleted.
                        if (!objLoadVehicleInner.Properties.DepartureIsValidated)
                            throw new Exception("Departure was not validated");

                        objLoadVehicleInner.Depart(dtActualDepartureTime, objEventLogItem);
                        

                       
                    }
                }
                // Runs once after every listed vehicle has been handled, inside the same scope as
                // the departures.
                Melsabex.RALDERIA.BO.ParkZoneRow.EmptyByLoad (this.Properties.LoadID );

                tx.Complete();
            }
            
        }
        public virtual void Delete(EventLogItem objEL)
        {
            // A load that was never saved (ID 0) cannot be deleted.
            if (this.m_objProperties.LoadID == 0)
                throw new InvalidOperationException("A Load ID must be specified to delete a load.");

            using (TxScope tx = new TxScope())
            {
                // Iterates over a copy, because Remove(item, objEL) takes items out of List, and
                // changing a list while enumerating it throws.
                LoadVehicle[] lvs = new LoadVehicle[this.List.Count];
                this.List.CopyTo(lvs, 0);
                foreach (LoadVehicle objLoadVehicle in lvs)
                {

                    // Each removal validates, logs CancelLoad and deletes the row. A vehicle whose
                    // removal check returns false stays in List and gets no event.
                    this.Remove(objLoadVehicle, objEL);
                }

                 // The park zone rows are emptied and the load row is deleted only after the
                 // vehicles are handled.
                 Melsabex.RALDERIA.DA.ParkZoneRow.EmptyLoad (this.m_objProperties.LoadID);
                Melsabex.RALDERIA.DA.Load.Delete(this.m_objProperties.LoadID);
                tx.Complete();
            }
        }
        /// <summary>
        /// Returns -1 with no change when a vehicle with the same VehicleID is already listed.
        /// Otherwise it returns the new index, or throws ValidationException when validation leaves
        /// AddToLoadValidated false. Steps run in order: default dates are set, the begin event is
        /// logged and its ID stored, the load ID is set, and the vehicle is saved before it joins
        /// List.
        /// </summary>
        public virtual int Add(LoadVehicle item)
        {
            try
            {
                if (this.getByVehicleID(item.Properties.VehicleID) == null) //return -1 if it is already on the load.
                {
                    using (TxScope tx = new TxScope())
                    {
                        int intIndex;

                        //Validate LV addition to load
                        if (item.Properties.AddToLoadValidated == false)
                            item.validateAdditionToLoad(this.Properties.LoadID);

                        //Add to Load if validated
                        if (item.Properties.AddToLoadValidated == true && getByVehicleID (item.Properties.VehicleID) ==null)
                        {
                            //record the event history and return the record ID
                            if (item.Properties.WorkDate.Equals(DateTime.MinValue))
                                item.Properties.WorkDate = DateTime.Now;

                            // EventDate falls back to the event item's work date, then to now. For
                            // example, a CurrentEventItem whose work date is MinValue gives
                            // DateTime.Now.
                            if(item.Properties.EventDate.Equals(DateTime.MinValue))
                                item.Properties.EventDate = (item.CurrentEventItem == null || item.CurrentEventItem.m_dtmWorkDate== DateTime.MinValue) ? DateTime.Now : item.CurrentEventItem.m_dtmWorkDate;

                            // When CurrentEventItem is not set, the event is logged with empty
                            // user, comment and source values.
                            int intHistoryID = (int)Melsabex.RALDERIA.BO.Vehicle.LogEvent(EnumEvent.BeginLoadOutbound, item.innerVehicle.Properties.VehicleID, item.CurrentEventItem == null ? 0 : item.CurrentEventItem.m_intUserID,
                                1, item.Properties.WorkDate.ToString(), item.Properties.Operator, item.Properties.Driver, item.CurrentEventItem == null ? "" : item.CurrentEventItem.Comments, 0, item.CurrentEventItem == null ? 0 : item.CurrentEventItem.m_intEventSourceID, item.CurrentEventItem == null ? 0 : item.CurrentEventItem.m_intEventSourceRecordID,item.Properties.EventDate.ToString());

                            
                           
                            // Stores the history ID of the logged event on the vehicle, so the
                            // saved record points at its begin event.
                            item.Properties.BeginVehicleEventID = intHistoryID;
                            item.Properties.BeginDate = DateTime.Now;

                            //Connect the header level properties
                            item.SetLoadID(this.Properties.LoadID); //this really isn't  arestriction apply here
                            
                            
                            //set the DTO properties
                            item.setBaseProperties(item.Properties);

                            //Save it to the DB
                            item.Save();
                            // The item joins List only after Save returns, so an exception in Save
                            // leaves the list unchanged.
                            intIndex = this.List.Add(item);
                        }
                        else
                        {
                            throw new ValidationException("could not add to load, validation failed");
                        }
                        tx.Complete();
                        return intIndex;

                    }
                }
                return -1;
            }
            catch (Exception ex)
            {
                throw;
            }
            
        }
        /// <summary>
        /// Add under a lock on the list, so two threads adding to one load do not both pass the
        /// already-on-load check.
        /// </summary>
        public virtual int AddThreadSafe(LoadVehicle item)
        {
            // Guards only against other callers that also lock on List.SyncRoot. A direct call to
            // Add takes no lock.
            lock (this.List.SyncRoot)
            {
                return this.Add(item);
            }
        }
        /// <summary>
        /// Always throws, so every removal goes through the overload that logs an event and deletes
        /// the row.
        /// </summary>
        public override void Remove(LoadVehicle item)
        {
            //Remove just does away with the object in memory but does nothing to the DB, this is to have better control over where the service rides shotgun.
            //just call the more important one, no one should be calling remove without erasing it from memory either way.
            throw new Exception("Please use overload that accepts the EventLogItem");
        }
        /// <summary>
        /// When validateRemovalFromLoad returns false nothing changes, yet the scope is still
        /// completed. Otherwise the vehicle leaves List first, then the event is logged (work date
        /// falling back to now when it is MinValue) and the row is deleted.
        /// </summary>
        public void Remove(LoadVehicle item, EventLogItem objEL)
        {
            using (TxScope tx = new TxScope())
            {
                //validate
                if (item.validateRemovalFromLoad(this.Properties.LoadID))
                {
                    

                    this.List.Remove(item);
                    Melsabex.RALDERIA.BO.Vehicle.LogEvent(EnumEvent.CancelLoad, item.Properties.VehicleID, objEL.m_intUserID,
                                1, (objEL.m_dtmWorkDate == DateTime.MinValue) ? DateTime.Now.ToString() : objEL.m_dtmWorkDate.ToString(), "", "", "", 0, objEL.m_intEventSourceID, objEL.m_intEventSourceRecordID, (objEL.m_dtmWorkDate == DateTime.MinValue) ? DateTime.Now.ToString() : objEL.m_dtmWorkDate.ToString());
                    new Melsabex.RALDERIA.EltaVik.DA.Load().DeleteLoadVehicleFromLoad(this.Properties, item.Properties);
                }
                tx.Complete();
            }    
        }

        /// <summary>
        /// Reloads the header for its current ID and rebuilds the list, so unsaved header edits and
        /// vehicles held only in memory are lost.
        /// </summary>
        public virtual void refreshLoadProperties()
        {
            //wipe current values
            Melsabex.RALDERIA.EltaVik.DA.Load objLoadDA = new Melsabex.RALDERIA.EltaVik.DA.Load();
            this.m_objProperties.setLoadID(this.Properties.LoadID);
            objLoadDA.getObjectInfo(this.Properties.LoadID, this.m_objProperties);
            this.populateLoadVehicleCollection();
        }
        /// <summary>
        /// Matches by reference or by LoadVehicleID. An item with LoadVehicleID 0 matches any
        /// listed vehicle whose ID is also 0.
        /// </summary>
        public bool Contains(LoadVehicle item)
        {
            return (List.Contains(item) || (this.getByLoadVehicleID(item.Properties.LoadVehicleID) != null));
        }
        public int IndexOf(LoadVehicle item)
        {
            return List.IndexOf(item);
        }
        public void CopyTo(LoadVehicle[] array, int index)
        {
            List.CopyTo(array, index);
        }
        /// <summary>
        /// Reads and writes List directly, with none of the validation, event logging or saving
        /// that Add performs.
        /// </summary>
        public LoadVehicle this[int index]
        {
            get
            {
                return (LoadVehicle)this.List[index];
            }
            set
            {
                this.List[index] = value;
            }
        }

        /// <summary>
        /// Linear search that returns the first vehicle with that ID, or null.
        /// </summary>
        public virtual LoadVehicle getByLoadVehicleID(int intLVID)
        {
            foreach (LoadVehicle objLVInner in this.List)
            {

                if (objLVInner.Properties.LoadVehicleID.Equals(intLVID))
                    return objLVInner;
            }
            return null;
        }
        public virtual LoadVehicle getByVehicleID(int intVehicleID)
        {
            // This returns the Specific LoadVehicle corresponding to the given VehicleID
            // Only used to determine if the Vehicle is already on a load
            foreach (LoadVehicle objLVInner in this.List)
            {
                if (objLVInner.Properties.VehicleID == intVehicleID)
                    return objLVInner;
            }
            return null;
        }

        /// <summary>
        /// On insert, a returned ID of 0 or less throws and leaves the scope uncompleted. A
        /// positive ID is stored and the header is reloaded, so values set by the database appear
        /// in Properties.
        /// </summary>
        public virtual void Save()
        {
            using (TxScope tx = new TxScope())
            {
                Melsabex.RALDERIA.EltaVik.DA.Load objLoadDA = new Melsabex.RALDERIA.EltaVik.DA.Load();

                //insert if new
                if (this.Properties.LoadID == 0)
                {
                    int intLoadID = objLoadDA.Insert(this.Properties);

                    if (intLoadID > 0)
                    {
                        //deserialize the load pkey into the dto
                        Properties.setLoadID(intLoadID);
                        objLoadDA.getObjectInfo(intLoadID, this.m_objProperties);
                    }
                    else
                        throw new Exception ("Error Occured, Load not inserted.");
                    // The DVO vehicle link and the park zone row are written only on insert, and
                    // each only when its ID is non-zero.
                    if (Properties.DVOVehicleID != 0)
                    {
                        Melsabex.RALDERIA.DA.DVOVehicleLoad.Insert(this.Properties.DVOVehicleID, this.Properties.LoadID);
                    }

                    if (Properties.ParkZoneRowID != 0)
                    {
                        Melsabex.RALDERIA.DA.ParkZoneRow.Update(Properties.ParkZoneRowID, Properties.LoadID);
                    }

                }
                else
                    objLoadDA.Update(this.Properties);
                tx.Complete();
            }

        }
        
        /// <summary>
        /// Static method that works from IDs alone and calls the carrier update procedure through
        /// the entity model.
        /// </summary>
        public static void UpdateCarrier(int loadID, int newCarrierID, int userID)
        {
            using (Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities entities = new Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities())
            {
                if (loadID == 0)
                    throw new ValidationException("LoadID cannot be null on load object when calling update carrier");
                var result = entities.spLoadCorrectionsUpdateCarrier(loadID, newCarrierID, userID).FirstOrDefault();
                // A null or 0 first result counts as failure and throws ValidationException with
                // the load ID.
                if (result == null || result == 0)
                    throw new ValidationException("Carrier was not updated for LoadID:" + loadID);
            }
        }
        #endregion

    }
}

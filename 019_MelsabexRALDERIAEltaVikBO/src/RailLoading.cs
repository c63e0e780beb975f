/*
 * Manages rail cars ("rail loads") placed on a rail string and the decks on each car. It links
 * each car to a generic transportation load that holds the vehicles. CreateLoad validates the car
 * against its parent string, creates the generic load, inserts the rail load row and then inserts
 * its decks in that order. Enqueueing a vehicle first validates its route, then takes a slot from
 * a deck and adds a load vehicle with a deck-plus-position unit code. Position moves, edits and
 * deletes refuse to run once the generic loads involved hold vehicles. Deck availability counts
 * free slots, so fill is Capacity minus Availability.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Data;
using Melsabex.RALDERIA.EltaVik.DA;
using Melsabex.Library;
using Melsabex.Transactions;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using entity = Melsabex.RALDERIA.EltaVik.Entity;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    /// <summary>
    /// A rail car on a rail string, backed by a generic load (LoadID) that holds the vehicles
    /// placed on it.
    /// </summary>
    public class RailLoading_RailLoad
    {
        #region "Properties"

        public int ID { get; set; }
        public int RailStringID { get; set; }
        public int LoadID { get; set; }
        public int StringLoadingPosition { get; set; }
        public int DestinationLocationID { get; set; }
        public string RailCarIdentifier { get; set; }
        public int RailEquipmentID { get; set; }
        public int CarrierID { get; set; }
        private List<RailLoading_RailLoad_Deck> _decks;
        /// <summary>
        /// Decks are loaded lazily from the database by this.ID on first read and cached after
        /// that. Assigning the property replaces the cache, so later reads no longer go to the
        /// database.
        /// </summary>
        public List<RailLoading_RailLoad_Deck> Decks
        {
            get
            {
                if (_decks == null)
                    _decks = RailLoading_RailLoad_Deck.FetchDecksByRailLoadID(this.ID);
                return _decks;
            }
            set
            {
                _decks = value;
            }
        }
        public DateTime CreateDate { get; set; }
        public int CreatedByUserID { get; set; }
        /// <summary>
        /// Read from the rail string's origin column when the load is fetched by ID. It is used as
        /// the origin of each load vehicle enqueued here and stays 0 on objects built with the
        /// empty constructor.
        /// </summary>
        public int RailStringOriginLocationID = 0;
        #endregion
        #region "Methods"

        public RailLoading_RailLoad()
        {
        }

        /// <summary>
        /// Every row returned overwrites the fields, so the last row wins. If no row comes back, ID
        /// is never assigned and stays 0.
        /// </summary>
        public RailLoading_RailLoad(int railLoadID)
            : this()
        {
            RailLoading db = new RailLoading();

            using (IDataReader dr = db.RailLoad_FetchByID(railLoadID))
            {
                while (dr.Read())
                {

                    this.ID = railLoadID;
                    this.RailStringOriginLocationID = dr.ReplaceNull<int>("fdOriginLocationID");
                    this.CreateDate = dr.ReplaceNull<DateTime>("fdCreateDate");
                    this.CreatedByUserID = dr.ReplaceNull<int>("fdCreatedByUserID");
                    this.StringLoadingPosition = dr.ReplaceNull<int>("fdLoadingPosition");
                    this.RailCarIdentifier = dr.ReplaceNull<string>("fdRailCarIdentifier");
                    this.RailStringID = dr.ReplaceNull<int>("fdRailStringID");
                    this.DestinationLocationID = dr.ReplaceNull<int>("fdRailCarDestinationLocationID");
                    this.LoadID = dr.ReplaceNull<int>("fdLoadID");
                    this.RailEquipmentID = dr.ReplaceNull<int>("RailEquipmentID");
                    this.CarrierID = dr.ReplaceNull<int>("fdCarrierID");
                }
            }
        }
        #region "Enqueue methods"
        /// <summary>
        /// checks that the vehicle may be placed on this rail car for the rail car's destination.
        /// </summary>
        public void ValidateVINPlacement(Vehicle vehicle)
        {
            //check to see if the destination matches the vehicle's next destination.
            if (vehicle.Properties.NextDestinationLocationID != DestinationLocationID)
            {
                //if the destinations do not match, check the valid routes to see if this is a "fixable" reroutable VIN.
                RailLoading db = new RailLoading();
                // Route codes are compared case-insensitively. The row's origin code must equal
                // ManufacturerRouteCode2 and its destination code must equal
                // ManufacturerRouteCode.
                var validRouteCodes = (from drRteCode in db.RailLoad_FetchValidRouteCodes(this.ID).Tables[0].AsEnumerable()
                                       where string.Compare(drRteCode.ReplaceNull<string>("fdOriginRouteCode"), vehicle.Properties.ManufacturerRouteCode2, true) == 0
                                       && string.Compare(drRteCode.ReplaceNull<string>("fdDestinationRouteCode"), vehicle.Properties.ManufacturerRouteCode, true) == 0
                                       select drRteCode).ToList();
                // When the destinations differ, a vehicle passes only if at least one valid route
                // row matches both codes and its current production status is not JS. When the
                // destinations match, none of these checks run.
                if (validRouteCodes.Count() == 0)
                    throw new Exception("Vehicle's Route Code does not match the valid routes for the rail car's destination.");

                //check to see if the VIN is in JS. IF so, we cannot reroute it, and return.
                using (IDataReader dr = (IDataReader)Melsabex.RALDERIA.DA.VehicleProductionStatus.FetchCurrentByVIN(vehicle.Properties.VIN, Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader))
                {
                    // Only the first status row is examined. A JS status throws, and any other
                    // status breaks out of the loop.
                    while (dr.Read())
                    {
                        // The status is trimmed and upper-cased, so values such as " js" also
                        // count as JS.
                        if (dr.ReplaceNull<string>("fdProductionStatusCode").Trim().ToUpper() == "JS")
                        {
                            throw new Exception("ERROR: Vehicle is in JS status. Unable to load.");
                        }
                        else
                            break;
                    }
                }
            }            
        }
        
        /// <summary>
        /// places the vehicle on the given deck position of the rail car and returns the unit position.
        /// </summary>
        public string EnqueueVehicleOnLoad(Vehicle vehicle, string deckLetter, int positionOnDeck, int userID, int eventSourceID, int eventSourceRecordID, string driver)
        {
            string position = "";
            // Complete is reached only if validation, the deck decrement and gLoad.Add all succeed
            // without throwing.
            using (TxScope txScope = new TxScope())
            {
                //validate the placement of the vin before we place it.
                RailLoading_RailString rstring = new RailLoading_RailString(this.RailStringID);
                // Route validation runs before the deck letter and event source checks, so a route
                // error is reported first.
                this.ValidateVINPlacement(vehicle);
                if (deckLetter == "")
                    throw new ValidationException("DeckLetter is required when Enqueueing a vehicle on the rail load. please use GenericLoad methods if queueing is not a requirement or deck position is already known.");
                if (eventSourceID == 0)
                    throw new ValidationException("Event source ID is required for enqueueing a vehicle on the load");

                
                GenericLoadVehicle lv = new GenericLoadVehicle(LoadVehicleType.CLASSIC);
                lv.Properties.VehicleID = vehicle.Properties.VehicleID;
                lv.Properties.OriginLocationID = this.RailStringOriginLocationID;
                lv.Properties.DestinationLocationID = DestinationLocationID;
                // This call decrements the deck's availability in the database and on the cached
                // Decks list before the vehicle is added. For example, deck "A" with
                // positionOnDeck 3 yields "A3".
                lv.Properties.UnitPosition = FillNextVehiclePosition(deckLetter, positionOnDeck);
                lv.Properties.EstimatedDepartureDate = rstring.LoadingDate;
                lv.Properties.Driver = driver;

                lv.CurrentEventItem = new EventLogItem(userID, eventSourceID, eventSourceRecordID);
                GenericLoad gLoad = new GenericLoad(LoadID);
                gLoad.Add(lv);
                // The unit position returned is the one stored on the load vehicle, built from the
                // deck's stored letter.
                position = lv.Properties.UnitPosition;
                txScope.Complete();
            }
            return position;
        }
        /// <summary>
        /// called from within the enqueue methods. takes a spot on the deck and returns the unit position.
        /// </summary>
        private string FillNextVehiclePosition(string deckLetter, int positionIdx)
        {
            // The deck letter is matched case-insensitively, so a request for "a" finds deck "A".
            // The returned code then uses the stored letter.
            RailLoading_RailLoad_Deck d = Decks.Where(dck => string.Compare(dck.DeckLetter, deckLetter, true) == 0).FirstOrDefault();
            d.DecrementAvailability();
            // positionIdx is appended as given and is not compared with the deck's capacity here.
            return d.DeckLetter + positionIdx.ToString();
        }
        #endregion
        #region "Methods for generic load vehicles"
        /// <summary>
        /// returns the load vehicle for the vehicle on this rail load.
        /// </summary>
        public GenericLoadVehicle FetchLoadVehicle(int vehicleID)
        {
            // The result of getByVehicleID is cast to GenericLoadVehicle. A fresh GenericLoad is
            // built from LoadID on each call.
            return (GenericLoadVehicle)new GenericLoad(this.LoadID).getByVehicleID(vehicleID);
        }
        #endregion
        /// <summary>
        /// returns a bool indicating if the position is valid for manual selection.
        /// </summary>
        public bool ValidateOpenPosition(string deckLetter, int requestedPosition, int reservationID)
        {
            // Unlike FillNextVehiclePosition and FetchDeck, this comparison is case-sensitive.
            RailLoading_RailLoad_Deck d = Decks.Where(dck => dck.DeckLetter == deckLetter).FirstOrDefault();
            if ((d == null) || (d.ID == 0))
                throw new Exception("Rail car does not have a deck configured matching the letter passed");
            // The deck must have a free slot, and the requested position must not exceed its
            // capacity. For example, capacity 5 and availability 2 gives true for position 5 and
            // false for position 6, while availability 0 gives false for any position.
            if ((d.Availability > 0) && (requestedPosition <= d.Capacity))
                return true;
            else
                return false;
        }
        #region "Create methods"

        /// <summary>
        /// Copies the values onto this object, then inserts the rail load row. ID becomes the new
        /// row's key, which CreateLoad then uses as the RailLoadID of each deck.
        /// </summary>
        private int Insert(int railStringID, int loadID, int loadingPosition, int destinationLocationID,
            int createdByUserID, string railCarNumber, int carrierID)
        {
            RailLoading db = new RailLoading();

            RailStringID = railStringID;
            LoadID = loadID;
            StringLoadingPosition = loadingPosition;
            DestinationLocationID = destinationLocationID;
            RailCarIdentifier = railCarNumber;
            CreatedByUserID = createdByUserID;
            CarrierID = carrierID;

            ID = db.RailLoad_Insert(railStringID, loadID,
                loadingPosition, destinationLocationID,
                railCarNumber, CreatedByUserID);
            return ID;

        }

        /// <summary>
        /// The validation order is: duplicate railcar on the track and loading date, then a used
        /// loading position, then a deck count that differs from other cars, then an
        /// out-of-sequence position. Only after these does anything get written. Every write
        /// happens inside one TxScope, and Complete is called only at the end.
        /// </summary>
        public int CreateLoad(int railStringID, string railCarNumber, int loadingPosition, int destinationLocationID,
            int createdByUserID, List<RailLoading_RailLoad_Deck> pendingDecks, int railEquipmentID, int customerID, 
            int carrierID, Boolean fromRake = false)
        {
            RailLoading db = new RailLoading();
            int loadID = 0;
            using (TxScope txScope = new TxScope())
            {
                RailLoading_RailString parent = new RailLoading_RailString(railStringID);
                // The lookup is keyed on the parent's track, the railcar number and the parent's
                // loading date.
                using (IDataReader dr = db.RailString_FetchByRailCarAndLoadingDate(parent.TrackID, railCarNumber, parent.LoadingDate))
                {
                    if (dr.Read())//we allow null loading dates on the track. otherwise, the railcar would have to be unique across all strings.
                        throw new ValidationException("Error: Railcar number entered is already on this track.");
                }
                // Any existing car on the string at the same loading position rejects the new one.
                if(parent.RailLoads.Where(rl => rl.StringLoadingPosition == loadingPosition).ToList().Count > 0)
                    throw new ValidationException("Loading Postion: " + loadingPosition + " is already used on this string. Please update and try again.");
                // Every car on a string must have the same number of decks, so pendingDecks.Count
                // is compared with each existing load's deck count. An empty string accepts any
                // count.
                if(parent.RailLoads.Where(rl => rl.Decks.Count != pendingDecks.Count).ToList().Count > 0)
                    throw new ValidationException("Error: Equipment entered is not valid for this rail string. Number of decks must match for all rail loads on the string.");
                // Outside rake creation, the new position may be at most one past the current
                // number of cars. With 3 cars on the string, position 4 is accepted and position 5
                // is rejected.
                if(!fromRake)
                    if(loadingPosition > parent.RailLoads.Count + 1)
                        throw new ValidationException("Loading postion must occur in sequence and may not exceed number of railcars on the string.");

                //create the appstate rail object for load.

                GenericLoad g = new GenericLoad();
                // A carrierID of 0 falls back to the carrier of the parent string's track.
                if (carrierID == 0)
                    g.Properties.CarrierID = parent.Track.CarrierID;
                else
                    g.Properties.CarrierID = carrierID;

                // The rail equipment ID is mapped to the generic load's equipment ID through the
                // data layer.
                g.Properties.EquipmentID = db.Equipment_FetchByRailEquipmentID(railEquipmentID);
                g.Properties.LoadName = railCarNumber;
                g.Properties.ModeIdentifier = railCarNumber;
                g.Properties.TransportationModeID = 4;//this is the rail mode. we are not storing it in the local DB b/c users could demand it can change.
                g.Properties.CustomerID = customerID;
                // The generic load must be saved first so its LoadID exists before the rail load
                // row that references it is inserted.
                g.Save();
                if (g.Properties.LoadID == 0)
                    throw new Exception("unable to create transportation Load object.");
                loadID = g.Properties.LoadID;
                Insert(railStringID, loadID, loadingPosition, destinationLocationID, createdByUserID, railCarNumber, carrierID);
                // The caller's deck objects are modified in place. They receive the new RailLoadID
                // and start empty, with Availability equal to Capacity.
                foreach (RailLoading_RailLoad_Deck d in pendingDecks)
                {
                    d.RailLoadID = this.ID;
                    d.Availability = d.Capacity;
                    // InsertDeck inserts only when the deck's ID is 0. A deck that already has an
                    // ID is left unchanged and passes the check below.
                    d.InsertDeck(createdByUserID);
                    if (d.ID == 0)
                        throw new Exception("unable to create Deck: " + d.DeckLetter);
                }
                //save the rail equipment in our own DB so we can do some validation at enqueue time.
                db.RailLoad_SetRailEquipmentIDForRailcar(railCarNumber, railEquipmentID);
                txScope.Complete();

            }
            // This returns the rail load ID, not the generic LoadID. Decks has not been read on
            // this object, so a later read will fetch the decks just inserted.
            return this.ID;
        }
        #endregion
        #region "Loading position move up and down."
        /// <summary>
        /// allows a rail load to move up one position on the string.
        /// </summary>
        public void LoadingPositionMoveUp(int userID)
        {
            // The string is reloaded from the database so the neighbour's position is current.
            RailLoading_RailString rstring = new RailLoading_RailString(RailStringID);
            // The neighbour is the car one position lower. At position 1 there is none, and the
            // method does nothing.
            RailLoading_RailLoad targetLoad = rstring.RailLoads.Where(rl => rl.StringLoadingPosition == StringLoadingPosition - 1).FirstOrDefault();
            if (targetLoad != null)
            {
                GenericLoad gLoad = new GenericLoad(targetLoad.LoadID);
                // Both generic loads must be empty. Swapping positions is refused once either car
                // holds vehicles.
                if (gLoad.Count > 0)
                    throw new Exception("Unable to change the position of the railcar, the target already has vehicles on it.");
                GenericLoad g = new GenericLoad(this.LoadID);
                if (g.Count > 0)
                    throw new Exception("Unable to change the position of the railcar when vehicles have already been loaded.");
                //update target row first.
                targetLoad.UpdateLoadForSwap(targetLoad.RailCarIdentifier, this.StringLoadingPosition, targetLoad.DestinationLocationID, userID, targetLoad.RailEquipmentID);
                //update our row second.
                this.UpdateLoadForSwap(this.RailCarIdentifier, this.StringLoadingPosition - 1, this.DestinationLocationID, userID, this.RailEquipmentID);
                // UpdateLoadForSwap has already set the local position to the saved value.
            }
        }
        /// <summary>
        /// allows a rail load to move down one position on the string.
        /// </summary>
        public void LoadingPositionMoveDown(int userID)
        {
            RailLoading_RailString rstring = new RailLoading_RailString(RailStringID);
            // The neighbour is the car one position higher. For the last car on the string there
            // is none, and the method does nothing.
            RailLoading_RailLoad targetLoad = rstring.RailLoads.Where(rl => rl.StringLoadingPosition == StringLoadingPosition + 1).FirstOrDefault();
            if (targetLoad != null)
            {
                GenericLoad gLoad = new GenericLoad(targetLoad.LoadID);
                if (gLoad.Count > 0)
                    throw new Exception("Unable to change the position of the railcar, the target already has vehicles on it.");
                GenericLoad g = new GenericLoad(this.LoadID);
                if (g.Count > 0)
                    throw new Exception("Unable to change the position of the railcar when vehicles have already been loaded.");
                //update target row first.
                targetLoad.UpdateLoadForSwap(targetLoad.RailCarIdentifier, this.StringLoadingPosition, targetLoad.DestinationLocationID, userID, targetLoad.RailEquipmentID);
                //update our row second.
                this.UpdateLoadForSwap(this.RailCarIdentifier, this.StringLoadingPosition + 1, this.DestinationLocationID, userID, this.RailEquipmentID);
                // UpdateLoadForSwap has already set the local position to the saved value.
            }
        }
        #endregion
        #region "Rail Car Deck Methods"

        public RailLoading_RailLoad_Deck FetchDeck(string deckLetter)
        {
            // Both letters are upper-cased for a case-insensitive match. The result is null when
            // no deck matches.
            return this.Decks.Where(dck => dck.DeckLetter.ToUpper() == deckLetter.ToUpper()).FirstOrDefault();
        }
        /// <summary>
        /// Returns the data layer's rail equipment data set unchanged.
        /// </summary>
        public static DataSet FetchRailEquipment()
        {
            RailLoading db = new RailLoading();
            return db.RailLoad_FetchRailEquipment();
        }
        #endregion
        #region "Delete methods"
        /// <summary>
        /// The row is passed to RailLoad_DisableByID with the user, but only when the generic load
        /// holds no vehicles.
        /// </summary>
        public void Delete(int userID)
        {
            GenericLoad gLoad = new GenericLoad(this.LoadID);
            if (gLoad.Count > 0)
                throw new Exception("Unable to delete this load, it currently has vehicles on it.");
            RailLoading db = new RailLoading();

            db.RailLoad_DisableByID(ID, userID);
        }
        #endregion
        #region "Edit methods"
        /// <summary>
        /// The edit validates against the parent string, updates the generic load and then updates
        /// the rail load row, all inside one TxScope.
        /// </summary>
        public void UpdateLoad(string txtRailCarNumber, int loadingPosition, int destinationID,
            int userID, int railEquipmentID, int carrierID)
        {
            using (TxScope txScope = new TxScope())
            {
                RailLoading db = new RailLoading();

                RailLoading_RailString parent = new RailLoading_RailString(RailStringID);
                // The duplicate check runs only when the railcar number changes. Matches on the
                // same rail string are tolerated.
                if (txtRailCarNumber != RailCarIdentifier)
                {
                    using (IDataReader dr = db.RailString_FetchByRailCarAndLoadingDate(parent.TrackID, txtRailCarNumber, parent.LoadingDate))
                    {
                        while (dr.Read())
                        {
                            //we must allow multiples here b/c we cannot enforce uniqueness by loading date at the moment.
                            if (dr.ReplaceNull<int>("fdRailStringID") != RailStringID)
                                throw new ValidationException("Error: Railcar number entered is already on this track.");
                        }
                    }
                }
                // This load is excluded from the position check, so keeping its current position
                // is allowed.
                if (parent.RailLoads.Where(rl => rl.StringLoadingPosition == loadingPosition && rl.ID != ID).ToList().Count > 0)
                    throw new ValidationException("Loading Postion: " + loadingPosition + " is already used on this string. Please update and try again.");
                // Other cars are compared with this load's current deck count. Changing
                // railEquipmentID does not change the deck count used here.
                if (parent.RailLoads.Where(rl => rl.Decks.Count != this.Decks.Count && rl.ID != this.ID).ToList().Count > 0)
                    throw new ValidationException("Error: Equipment entered is not valid for this rail string. Number of decks must match for all rail loads on the string.");
                // Because this load is already counted in RailLoads, the limit is the number of
                // cars plus one.
                if (loadingPosition > parent.RailLoads.Count + 1)
                    throw new ValidationException("Loading postion must occur in sequence and may not exceed number of railcars on the string.");
                //create the appstate rail object for load.

                GenericLoad g = new GenericLoad(this.LoadID);
                g.Properties.ModeIdentifier = txtRailCarNumber;
                // Only the old railcar number inside the load name is replaced. Since CreateLoad
                // sets the name to the railcar number, a name equal to the old number becomes the
                // new number.
                g.Properties.LoadName = g.Properties.LoadName.Replace(this.RailCarIdentifier, txtRailCarNumber);
                g.Properties.EquipmentID = db.Equipment_FetchByRailEquipmentID(railEquipmentID);
                //save carrierID b/c its how we separate routes
                g.Properties.CarrierID = carrierID;
                g.Save();

                // The local fields are set before the row update, so they reflect the new values
                // even if a later step throws.
                RailCarIdentifier = txtRailCarNumber;
                StringLoadingPosition = loadingPosition;
                DestinationLocationID = destinationID;
                RailEquipmentID = railEquipmentID;
                db.RailLoad_UpdateRailCarLoadingPositionDestination(ID, txtRailCarNumber, loadingPosition, destinationID);
                // The equipment is recorded against the new railcar number.
                db.RailLoad_SetRailEquipmentIDForRailcar(txtRailCarNumber, railEquipmentID);

                txScope.Complete();

            }
        }
        /// <summary>
        /// private method for the Load move functions.
        /// </summary>
        /// <param name="txtRailCarNumber"></param>
        /// <param name="loadingPosition"></param>
        /// <param name="destinationID"></param>
        /// <param name="userID"></param>
        /// <param name="railEquipmentID"></param>
        private void UpdateLoadForSwap(string txtRailCarNumber, int loadingPosition, int destinationID,
            int userID, int railEquipmentID)
        {
            // Each call runs in its own TxScope. The two calls of a move are made one after the
            // other by the move methods.
            using (TxScope txScope = new TxScope())
            {
                RailLoading db = new RailLoading();

                RailLoading_RailString parent = new RailLoading_RailString(RailStringID);
                // While swapping, the railcar number passed in is the load's own, so this check is
                // skipped.
                if (txtRailCarNumber != RailCarIdentifier)
                {
                    using (IDataReader dr = db.RailString_FetchByRailCarAndLoadingDate(parent.TrackID, txtRailCarNumber, parent.LoadingDate))
                    {
                        while (dr.Read())
                        {
                            //we must allow multiples here b/c we cannot enforce uniqueness by loading date at the moment.
                            if (dr.ReplaceNull<int>("fdRailStringID") != RailStringID)
                                throw new ValidationException("Error: Railcar number entered is already on this track.");
                        }
                    }
                }
                // The deck-count rule is applied as in UpdateLoad, excluding this load.
                if (parent.RailLoads.Where(rl => rl.Decks.Count != this.Decks.Count && rl.ID != this.ID).ToList().Count > 0)
                    throw new ValidationException("Error: Equipment entered is not valid for this rail string. Number of decks must match for all rail loads on the string.");
                // A move changes a position by one within the existing cars, so this limit holds
                // for both neighbours.
                if (loadingPosition > parent.RailLoads.Count + 1)
                    throw new ValidationException("Loading postion must occur in sequence and may not exceed number of railcars on the string.");
                //create the appstate rail object for load.

                GenericLoad g = new GenericLoad(this.LoadID);
                g.Properties.ModeIdentifier = txtRailCarNumber;
                // With an unchanged railcar number, this replacement leaves the name unchanged.
                g.Properties.LoadName = g.Properties.LoadName.Replace(this.RailCarIdentifier, txtRailCarNumber);
                g.Properties.EquipmentID = db.Equipment_FetchByRailEquipmentID(railEquipmentID);
                g.Save();

                RailCarIdentifier = txtRailCarNumber;
                StringLoadingPosition = loadingPosition;
                DestinationLocationID = destinationID;
                RailEquipmentID = railEquipmentID;
                // The new position is written to the rail load row and is also kept locally from
                // the lines above.
                db.RailLoad_UpdateRailCarLoadingPositionDestination(ID, txtRailCarNumber, loadingPosition, destinationID);
                db.RailLoad_SetRailEquipmentIDForRailcar(txtRailCarNumber, railEquipmentID);

                txScope.Complete();
            }
        }

        #endregion
        #endregion
    }
    /// <summary>
    /// A deck on a rail car. Capacity is its total number of slots, and Availability counts the
    /// free ones.
    /// </summary>
    public class RailLoading_RailLoad_Deck
    {
        #region "Properties"
        public int ID { get; set; }
        public string DeckLetter { get; set; }
        public int Capacity { get; set; }
        public int Availability { get; set; }
        public int RailLoadID { get; set; }
        public DateTime CreateDate { get; private set; }
        public int CreatedByUserID { get; private set; }
        #endregion
        #region "Methods"
        public RailLoading_RailLoad_Deck()
        {
        }
        /// <summary>
        /// The fields stay at their defaults, including ID 0, when no row is found. Later methods
        /// that call BasicMethodValidation will then throw.
        /// </summary>
        public RailLoading_RailLoad_Deck(int deckID)
            : this()
        {
            RailLoading db = new RailLoading();

            using (IDataReader dr = db.Deck_FetchByID(deckID))
            {
                while (dr.Read())
                {
                    this.ID = dr.ReplaceNull<int>("fdRailLoadDeckID");
                    this.Availability = dr.ReplaceNull<int>("fdDeckAvailability");
                    this.RailLoadID = dr.ReplaceNull<int>("fdRailLoadID");
                    this.Capacity = dr.ReplaceNull<int>("fdDeckCapacity");
                    this.DeckLetter = dr.ReplaceNull<string>("fdDeckLetter");
                    this.CreateDate = dr.ReplaceNull<DateTime>("fdCreateDate");
                    this.CreatedByUserID = dr.ReplaceNull<int>("fdCreatedByUserID");
                }
            }

        }
        /// <summary>
        /// The deck must exist, with a nonzero ID, and have at least one free slot. The database is
        /// decremented first, then the local count.
        /// </summary>
        public void DecrementAvailability()
        {
            BasicMethodValidation();
            if (Availability == 0)
                throw new ValidationException("Deck Availability is 0, cannot enqueue VIN");
            RailLoading db = new RailLoading();

            db.Deck_DecrementAvailability(ID);
            Availability -= 1;
        }
        /// <summary>
        /// This is the counterpart of DecrementAvailability. It adds one free slot in the database
        /// and then on this object.
        /// </summary>
        public void IncrementAvailability()
        {
            RailLoading db = new RailLoading();

            db.Deck_IncrementAvailability(ID);
            Availability += 1;
        }

        /// <summary>
        /// Returns an empty list when the rail load has no decks. This is the source for the lazy
        /// Decks property.
        /// </summary>
        internal static List<RailLoading_RailLoad_Deck> FetchDecksByRailLoadID(int railLoadID)
        {
            RailLoading db = new RailLoading();

            List<RailLoading_RailLoad_Deck> decks = new List<RailLoading_RailLoad_Deck>();

            using (IDataReader dr = db.RailLoad_FetchDecksByRailLoadID(railLoadID))
            {
                while (dr.Read())
                {
                    decks.Add(new RailLoading_RailLoad_Deck()
                    {
                        ID = dr.ReplaceNull<int>("fdRailLoadDeckID"),
                        RailLoadID = dr.ReplaceNull<int>("fdRailLoadID"),
                        Availability = dr.ReplaceNull<int>("fdDeckAvailability"),
                        Capacity = dr.ReplaceNull<int>("fdDeckCapacity"),
                        DeckLetter = dr.ReplaceNull<string>("fdDeckLetter"),
                        CreateDate = dr.ReplaceNull<DateTime>("fdCreateDate"),
                        CreatedByUserID = dr.ReplaceNull<int>("fdCreatedByUserID")
                    });
                }
            }

            return decks;
        }
        /// <summary>
        /// A railEquipmentID of 0 returns null instead of querying, so callers must handle null.
        /// </summary>
        public static DataSet GetCapacityByRailEquipmentID(int railEquipmentID)
        {
            RailLoading db = new RailLoading();

            if (railEquipmentID != 0)
                return db.Deck_FetchCapacitiesByRailEquipmentID(railEquipmentID);
            else
                return null;
        }
        #endregion
        #region "Create methods"
        /// <summary>
        /// The insert runs only when the deck has not been saved yet (ID 0). CreateDate is not set
        /// on this object.
        /// </summary>
        public void InsertDeck(int createdByUserID)
        {
            RailLoading db = new RailLoading();

            if (this.ID == 0)
            {
                this.CreatedByUserID = createdByUserID;
                ID = db.Deck_Insert(this.RailLoadID, this.Capacity, this.Availability, this.DeckLetter, createdByUserID);
            }
        }
        #endregion
        /// <summary>
        /// An ID of 0 means the deck was neither loaded nor inserted.
        /// </summary>
        private void BasicMethodValidation()
        {
            if (ID == 0)
                throw new Exception("Object reference must be initialized before calling this method");
        }
        #region "Deck Methods"
        /// <summary>
        /// The new capacity must be at least the current fill. With capacity 10 and availability 4
        /// (fill 6), a new capacity of 5 throws, while 6 is accepted and leaves availability 0.
        /// </summary>
        public void UpdateCapacity(int newCapacity)
        {
            BasicMethodValidation();
            //we can save newCapacity if it is greater than the fill.
            if ((this.Capacity - this.Availability) > newCapacity)
                throw new Exception("Unable to update deck capacity. The current fill is greater than the new Capacity.");
            // Delta is the new availability: new capacity minus current fill. Example: capacity
            // 10, availability 4 gives fill 6; a new capacity of 8 gives Delta 2. The local
            // Capacity and Availability are both set.
            int Delta = (newCapacity - (this.Capacity - this.Availability));
            RailLoading db = new RailLoading();

            this.Capacity = newCapacity;
            db.Deck_UpdateCapacity(ID, newCapacity, Delta);
            this.Availability = Delta;
        }

        /// <summary>
        /// Deck_Delete returning 0 is treated as a refusal and raised with the deck letter.
        /// </summary>
        public void Delete()
        {
            RailLoading db = new RailLoading();

            if (db.Deck_Delete(this.ID) == 0)
                throw new Exception("Unable to delete Deck: " + this.DeckLetter + " current Availability is less than Capacity. You may only delete empty decks.");
        }

        /// <summary>
        /// The results are materialized with ToList before the entity context is disposed at the
        /// end of the using block.
        /// </summary>
        public static List<entity.railLoading_spCustomerDeckConfigSelectByCustomerID_Result> FetchDeckLettersByCustomerID(int customerID)
        {
            using (RALDERIAEntities db = new RALDERIAEntities())
            {
                return db.railLoading_spCustomerDeckConfigSelectByCustomerID(customerID).ToList();
            }
        }
        #endregion

    }
}

/*
 * Models a rail string, an ordered set of rail loads on a track for a loading date, and the
 * reservation workflow for placing vehicles onto the decks of its railcars. Constructors and
 * static fetchers fill objects from data-access readers, and RailLoads is read lazily and sorted
 * by string loading position, which most operations use to find a car. Insert creates three
 * per-deck loading cursors that each hold a next string position and deck position. ReserveVIN
 * reserves at the cursor, UpdateReserveVIN moves a reservation forward, EnqueueVINByReservation
 * confirms it and advances the cursor, and CancelReservation rewinds it. Write operations run
 * inside a TxScope and call Complete only after every step succeeds.
 */
#region Using...

using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Transactions;
using Melsabex.Common;
using Melsabex.RALDERIA.EltaVik.DA;
using Melsabex.RALDERIA.BO;
using Melsabex.RALDERIA.EltaVik.BusinessEntity;
using Melsabex.Library;
using Melsabex.Transactions;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;

#endregion

namespace Melsabex.RALDERIA.EltaVik.BO
{
	public class RailLoading_RailString
	{
		#region Local Variables

		private int railStringID;
		/// <summary>
		/// Cache behind Track; filled on the first read when TrackID is non-zero.
		/// </summary>
		private RailLoading_Track _track;
		private int _loadingCursorID;
		private RailLoading_RailString_LoadingCursor _loadingCursor;
		/// <summary>
		/// Cache behind RailLoads; null means not yet read. Once filled it is not re-read unless
		/// the setter replaces it.
		/// </summary>
		private List<RailLoading_RailLoad> _railLoads;
		/// <summary>
		/// The getter rebuilds this on every read, so a list assigned through the setter is
		/// replaced by the next read.
		/// </summary>
		private List<RailLoading_RailLoad_Display> _railLoadsForDisplay;

        /// <summary>
        /// Cached status; a null or empty value makes the getter compute it, and any other value is
        /// returned as is unless the string has departed.
        /// </summary>
        private string _loadingStatus;
		#endregion

		#region Properties

		/// <summary>
		/// Set by the constructors, Insert and the static fetchers; stays 0 when a lookup finds no
		/// row.
		/// </summary>
		public int ID
		{
			get;
			private set;
		}

		public int TrackID
		{
			get;
			set;
		}
		
		public DateTime LoadingDate
		{
			get;
			set;
		}

		public DateTime CreateDate
		{
			get;
			private set;
		}

		public int CreatedByUserID
		{
			get;
			private set;
		}


		/// <summary>
		/// Returns null when TrackID is 0 and nothing was assigned. Assigning a Track does not
		/// change TrackID, and changing TrackID after the first read does not rebuild the cached
		/// track.
		/// </summary>
		public RailLoading_Track Track
		{
			get
			{
				if (_track == null && TrackID != 0)
				{
					_track = new RailLoading_Track(TrackID);
				}

				return _track;
			}
			set { _track = value; }
		}

		/// <summary>
		/// Each call builds a fresh cursor from the stored values for this string and deck, so the
		/// result reflects saves made by earlier steps in the same operation. The returned object
		/// is also kept in _loadingCursor, but every call replaces it.
		/// </summary>
		public RailLoading_RailString_LoadingCursor FetchLoadingCursor(string deckLetter)
		{
			_loadingCursor = new RailLoading_RailString_LoadingCursor(this.ID, deckLetter);
			return _loadingCursor;
		}

		public DateTime DepartureDate
		{
			get;
			set;
		}

		public DateTime ArrivalDate
		{
			get;
			set;
		}


		/// <summary>
		/// The first read queries loads for the current ID, so it should happen after ID is set; a
		/// read with ID 0 still queries and caches whatever comes back.
		/// </summary>
		public List<RailLoading_RailLoad> RailLoads
		{
			get
			{
				if (_railLoads == null)
				{
					_railLoads = new List<RailLoading_RailLoad>();

					using(IDataReader dr = new RailLoading().RailLoads_FetchByRailStringID(ID))
					{
						while(dr.Read())
						{
							_railLoads.Add(new RailLoading_RailLoad()
							{
								ID = dr.ReplaceNull<int>("fdRailLoadID"),
								RailStringOriginLocationID = dr.ReplaceNull<int>("fdOriginLocationID"),
								CreateDate = dr.ReplaceNull<DateTime>("fdCreateDate"),
								CreatedByUserID = dr.ReplaceNull<int>("fdCreatedByUserID"),
								StringLoadingPosition = dr.ReplaceNull<int>("fdLoadingPosition"),
								RailCarIdentifier = dr.ReplaceNull<string>("fdRailCarIdentifier"),
								RailStringID = dr.ReplaceNull<int>("fdRailStringID"),
								DestinationLocationID = dr.ReplaceNull<int>("fdRailCarDestinationLocationID"),
								LoadID = dr.ReplaceNull<int>("fdLoadID"),
								RailEquipmentID = dr.ReplaceNull<int>("RailEquipmentID")
							});
						}
					}

					// Sorted ascending, e.g. rows at positions 3, 1, 2 become 1, 2, 3. Callers
					// match cars by StringLoadingPosition rather than list index, and compare
					// Count to cursor positions, so positions are expected to run 1 to Count.
					_railLoads = _railLoads.OrderBy(rlod => rlod.StringLoadingPosition).ToList();
				}

				return _railLoads;
			}
			set
			{
				_railLoads = value;
			}
		}

		/// <summary>
		/// Uses a separate display query that adds origin and destination names, capacity,
		/// availability and equipment description; it is re-queried on every read and never cached.
		/// </summary>
		public List<RailLoading_RailLoad_Display> RailLoadsForDisplay
		{
			get
			{
				_railLoadsForDisplay = new List<RailLoading_RailLoad_Display>();

				using (IDataReader dr = new RailLoading().RailLoads_FetchDisplayFieldsByRailStringID(ID))
				{
					while (dr.Read())
					{
						_railLoadsForDisplay.Add(new RailLoading_RailLoad_Display()
						{
							ID = dr.ReplaceNull<int>("fdRailLoadID"),
							RailStringOriginLocationID = dr.ReplaceNull<int>("fdOriginLocationID"),
							OriginLocationName = dr.ReplaceNull<string>("fdOriginLocationName"),
							CreateDate = dr.ReplaceNull<DateTime>("fdCreateDate"),
							CreatedByUserID = dr.ReplaceNull<int>("fdCreatedByUserID"),
							StringLoadingPosition = dr.ReplaceNull<int>("fdLoadingPosition"),
							RailCarIdentifier = dr.ReplaceNull<string>("fdRailCarIdentifier"),
							RailStringID = dr.ReplaceNull<int>("fdRailStringID"),
							DestinationLocationID = dr.ReplaceNull<int>("fdRailCarDestinationLocationID"),
							DestinationLocationName = dr.ReplaceNull<string>("fdRailCarDestinationLocationName"),
							LoadID = dr.ReplaceNull<int>("fdLoadID"),
							TotalCapacity = dr.ReplaceNull<int>("fdTotalCapacity"),
							TotalAvailability = dr.ReplaceNull<int>("fdTotalAvailability"),
							EquipmentDescription = dr.ReplaceNull<string>("fdEquipmentDescription")
						});
					}
				}

				_railLoadsForDisplay = _railLoadsForDisplay.OrderBy(rlod => rlod.StringLoadingPosition).ToList();

				return _railLoadsForDisplay;
			}
			set
			{
				_railLoadsForDisplay = value;
			}
		}


        /// <summary>
        /// Departed wins on every read. Otherwise the status is computed only while the cache is
        /// empty: it starts as Pending and becomes Loading if any rail load's GenericLoad has a
        /// Count above zero. After that the cached value is returned without rescanning, so a later
        /// load does not turn Pending into Loading on the same object.
        /// </summary>
        public String LoadingStatus
        {
            get
            {
                // An unset DateTime property holds DateTime.MinValue, so any later date counts as
                // departed.
                if (this.DepartureDate > DateTime.MinValue)
                {
                    _loadingStatus = "Departed";
                }
                else
                {
                    // check to see if anything has been placed on the racks
                    // this requires a check on each load in this rail string

                    if (_loadingStatus == null || _loadingStatus == "")
                    {
                        _loadingStatus = "Pending";

                        // Reading RailLoads here may trigger its lazy database read; the loop does
                        // not stop at the first hit, but the result is the same.
                        foreach (var rlo in this.RailLoads)
                        {
                            GenericLoad genericLoad = new GenericLoad(rlo.LoadID);
                            if (genericLoad.Count > 0)
                            {
                                _loadingStatus = "Loading";
                            }
                        }
                    }
                }

                return _loadingStatus;

            }
            set { _loadingStatus = value; }
        }


		#endregion

		#region Constructors

		/// <summary>
		/// Used by the static fetchers with object initializers, which can set the private setters
		/// because they run inside this class.
		/// </summary>
		public RailLoading_RailString()
		{

		}

		/// <summary>
		/// ID is assigned even when no row comes back, leaving the other properties at their
		/// defaults. If several rows are returned, the last one's values remain.
		/// </summary>
		public RailLoading_RailString(int railStringID)
			: this()
		{
			this.ID = railStringID;

			using (IDataReader dr = new RailLoading().RailString_FetchByRailStringID(railStringID))
			{
				while(dr.Read())
				{
					this.CreateDate = dr.ReplaceNull<DateTime>("fdCreateDate");
					this.CreatedByUserID = dr.ReplaceNull<int>("fdCreatedByUserID");
					this.LoadingDate = dr.ReplaceNull<DateTime>("fdLoadingDate");
					this.TrackID = dr.ReplaceNull<int>("fdTrackID");
					this.DepartureDate = dr.ReplaceNull<DateTime>("fdDepartureDate");
					this.ArrivalDate = dr.ReplaceNull<DateTime>("fdArrivalDate");
				}
			}
		}

		/// <summary>
		/// ID comes only from the row, so it stays 0 when no string matches the track, railcar and
		/// loading date; callers can test ID for 0.
		/// </summary>
		public RailLoading_RailString(int trackID, string railCarIdentifier, DateTime loadingDate)
			: this()
		{
			using (IDataReader dr = new RailLoading().RailString_FetchByRailCarAndLoadingDate(trackID, railCarIdentifier, loadingDate))
			{
				while (dr.Read())
				{
					this.ID =  dr.ReplaceNull<int>("fdRailStringID"); 
					this.CreateDate = dr.ReplaceNull<DateTime>("fdCreateDate");
					this.CreatedByUserID = dr.ReplaceNull<int>("fdCreatedByUserID");
					this.LoadingDate = dr.ReplaceNull<DateTime>("fdLoadingDate");
					this.TrackID = dr.ReplaceNull<int>("fdTrackID");
					this.DepartureDate = dr.ReplaceNull<DateTime>("fdDepartureDate");
					this.ArrivalDate = dr.ReplaceNull<DateTime>("fdArrivalDate");
				}
			}
		}
		#endregion

		#region Public Methods

		#region Insert

		/// <summary>
		/// Creates the string row, then one loading cursor per deck number 1 to 3, all in one
		/// transaction. It returns the new ID, which is also stored on this object.
		/// </summary>
		public Int32 Insert(Int32 trackID, DateTime loadingDate, Int32 createdByUserID, int customerID, int? rakeID = null)
		{
			using (TxScope scope = new TxScope(TransactionScopeOption.Required))
			{
				RailLoading rl = new RailLoading();

				this.LoadingDate = loadingDate;
				this.CreatedByUserID = createdByUserID;
				this.TrackID = trackID;

				// A returned ID of 0 is treated as failure; the throw happens before Complete, so
				// the scope is left uncompleted.
				this.ID = rl.RailString_Insert(trackID, loadingDate, createdByUserID, rakeID);

				if (this.ID == 0)
				{
					throw new Exception("Rail string failed to Insert.");
				}

                //create the loading cursor
                using (var db = new RALDERIAEntities())
                {
                    // Reads the customer's deck configuration, which maps deck numbers to deck
                    // letters.
                    var result = db.railLoading_spCustomerDeckConfigSelectByCustomerID(customerID).ToList();
                    if (result != null)
                    {
                        // FirstOrDefault gives null when no configuration row has deck number 1,
                        // so the letter falls back to A. For example, a configuration with only
                        // deck 1 set to L yields cursors L, B and C.
                        var deckLetter = result.Where(d => d.fdDeckNumber == 1).Select(d => d.fdDeckLetter).FirstOrDefault();

						// Every new cursor starts at the first car of the string and the first
						// position on the deck.
						RailLoading_RailString_LoadingCursor rc = new RailLoading_RailString_LoadingCursor()
						{
							RailStringID = this.ID,
							CurrentLoadingPositionOnRailCarDeck = 1,
							CurrentLoadingPositionOnRailString = 1,
							DeckLetter = (deckLetter ?? "A")
						};
                        rc.SaveCursorValues();

                        deckLetter = result.Where(d => d.fdDeckNumber == 2).Select(d => d.fdDeckLetter).FirstOrDefault();
						RailLoading_RailString_LoadingCursor ldrc = new RailLoading_RailString_LoadingCursor()
						{
							RailStringID = this.ID,
							CurrentLoadingPositionOnRailCarDeck = 1,
							CurrentLoadingPositionOnRailString = 1,
							DeckLetter = (deckLetter ?? "B")
						};
                        ldrc.SaveCursorValues();

                        deckLetter = result.Where(d => d.fdDeckNumber == 3).Select(d => d.fdDeckLetter).FirstOrDefault();
						RailLoading_RailString_LoadingCursor lrc = new RailLoading_RailString_LoadingCursor()
						{
							RailStringID = this.ID,
							CurrentLoadingPositionOnRailCarDeck = 1,
							CurrentLoadingPositionOnRailString = 1,
							DeckLetter = (deckLetter ?? "C")
						};
                        lrc.SaveCursorValues();
                    }
                    else
                    {
						RailLoading_RailString_LoadingCursor rc = new RailLoading_RailString_LoadingCursor()
						{
							RailStringID = this.ID,
							CurrentLoadingPositionOnRailCarDeck = 1,
							CurrentLoadingPositionOnRailString = 1,
							DeckLetter = "A"
						};
                        rc.SaveCursorValues();

                        RailLoading_RailString_LoadingCursor ldrc = new RailLoading_RailString_LoadingCursor()
						{
							RailStringID = this.ID,
							CurrentLoadingPositionOnRailCarDeck = 1,
							CurrentLoadingPositionOnRailString = 1,
							DeckLetter = "B"
						};
                        ldrc.SaveCursorValues();

                        RailLoading_RailString_LoadingCursor lrc = new RailLoading_RailString_LoadingCursor()
						{
							RailStringID = this.ID,
							CurrentLoadingPositionOnRailCarDeck = 1,
							CurrentLoadingPositionOnRailString = 1,
							DeckLetter = "C"
						};
                        lrc.SaveCursorValues();
                    }
                }

				// Reached only after the string and all three cursors are saved.
				scope.Complete();
			}
			
			return this.ID;
		}

		#endregion

		#region CancelReservation(Int32 reservationID)

		/// <summary>
		/// Cancels one reservation and moves the deck's cursor back to where the reservation chain
		/// began, so that position can be reserved again.
		/// </summary>
		public void CancelReservation(Int32 reservationID, DateTime cancellationDate)
		{
			using (TxScope scope = new TxScope(TransactionScopeOption.Required))
			{
				RailLoading_RailString_VehicleLoadingReservation reservation = new RailLoading_RailString_VehicleLoadingReservation(reservationID);

				// A reservation counts as closed when it is cancelled, confirmed, or has a
				// non-zero override unit position.
				if (reservation.Cancelled || reservation.Confirmed || reservation.OverrideUnitLoadingPosition != 0)
				{
					throw new Exception("Reservation is closed and can not be cancelled.");
				}

				reservation.CancelReservation(cancellationDate);

				// The cursor is chosen by the cancelled reservation's deck letter before the chain
				// walk below replaces the reservation variable.
				var loadingCursor = FetchLoadingCursor(reservation.DeckLetter);

				var rLdRail = RailLoads.Where(rl => rl.StringLoadingPosition == reservation.ReservedTrackStringLoadingPosition).FirstOrDefault();

				// Follows ParentReservationID links up to the first reservation in the chain. For
				// example, cancelling 9, whose parent is 5, whose parent is 0, sets the cursor
				// from reservation 5's positions.
				while (reservation.ParentReservationID != 0)
				{
					reservation = new RailLoading_RailString_VehicleLoadingReservation(reservation.ParentReservationID);
				}

				// The cursor is overwritten with the root reservation's positions whatever its
				// current values are.
				loadingCursor.CurrentLoadingPositionOnRailCarDeck = reservation.ReservedPositionOnDeck;
				loadingCursor.CurrentLoadingPositionOnRailString = reservation.ReservedTrackStringLoadingPosition;

				loadingCursor.SaveCursorValues();

				scope.Complete();
			}

		}
		#endregion

		#region FetchOpenReservations()

		/// <summary>
		/// Returns the reservations that the open-reservation query yields for this string, in
		/// reader order. Each is built from the row without its own database lookup.
		/// </summary>
		public List<RailLoading_RailString_VehicleLoadingReservation> FetchOpenReservations()
		{
			RailLoading rl = new RailLoading();

			List<RailLoading_RailString_VehicleLoadingReservation> reservations = new List<RailLoading_RailString_VehicleLoadingReservation>();

			using (IDataReader dr = rl.RailString_VehicleLoadingReservation_FetchOpenByRailStringID(ID))
			{
				while (dr.Read())
				{
					reservations.Add(new RailLoading_RailString_VehicleLoadingReservation()
					{
						ReservedPositionOnDeck = dr.ReplaceNull<int>("fdReservedUnitPosition"),
						ID = dr.ReplaceNull<int>("fdRailStringReservationID"),
						RailLoadID = dr.ReplaceNull<int>("fdReservedRailLoadID"),
						ReservedTrackStringLoadingPosition = dr.ReplaceNull<int>("fdReservedTrackLoadingPosition"),
						Confirmed = dr.ReplaceNull<bool>("fdConfirm"),
						CreateDate = dr.ReplaceNull<DateTime>("fdCreateDate"),
						OverrideStringLoadingPosition = dr.ReplaceNull<int>("fdNewTrackLoadingPosition"),
						OverrideUnitLoadingPosition = dr.ReplaceNull<int>("fdNewUnitPosition"),
						VehicleID = dr.ReplaceNull<int>("fdVehicleID"),
						ConfirmationDate = dr.ReplaceNull<DateTime>("fdConfirmationDate"),
						Cancelled = dr.ReplaceNull<bool>("fdCancelled"),
						CancelledDate = dr.ReplaceNull<DateTime>("fdCancelledDate"),
						DeckLetter = dr.ReplaceNull<string>("fdReservedDeckLetter"),
						RailStringID = dr.ReplaceNull<int>("fdRailStringID")
					});
				}
			}

			return reservations;
		}
		#endregion

		#region ReserveVIN (vin, deckLetter)
		/// <summary>
		/// Reserves the next cursor position on the given deck for a vehicle and returns the rail
		/// load it lands on. The cursor itself is not saved here; in this class it moves only in
		/// EnqueueVINByReservation and CancelReservation.
		/// </summary>
		public RailLoading_RailLoad ReserveVIN(string vin, string deckLetter)
		{
			using (TxScope scope = new TxScope(TransactionScopeOption.Required))
			{
				var loadingCursor = FetchLoadingCursor(deckLetter);
				// A cursor with ID 0 means no cursor row exists for this deck letter on the
				// string.
				if (loadingCursor.ID == 0)
				{
					throw new Exception("Deck: " + deckLetter + " does not exist on this Railcar, please update and try again.");
				}

				// The cursor has moved past the last car, e.g. 4 cars with the cursor at string
				// position 5.
				if (loadingCursor.CurrentLoadingPositionOnRailString > RailLoads.Count)
				{
					throw new Exception("Deck: " + deckLetter + " is full, please change deck and try again.");
				}

				// Looks up the cursor again and returns null if no car sits at the cursor's string
				// position.
				var rLoad = GetActiveCursorRailLoad(deckLetter);
				var vehicle = new Vehicle(vin);

				if (rLoad == null)
				{
					throw new Exception("Deck: " + deckLetter + " is full, please change deck and try again.");
				}
				
				rLoad.ValidateVINPlacement(vehicle);
				// The car at the cursor may still have no free space on this deck, and a
				// reservation is refused when its availability is 0.
				if (rLoad.Decks.Where(dck => dck.DeckLetter == deckLetter).FirstOrDefault().Availability == 0)
				{
					throw new Exception("Deck " + deckLetter + " is full, please change decks and try again.");
				}
				
				// Checks that the car has this deck and that the cursor's deck position does not
				// exceed the deck's capacity.
				ValidateVINReservation(rLoad, vehicle, deckLetter, loadingCursor.CurrentLoadingPositionOnRailCarDeck);

				// Looks up an existing reservation of this vehicle on this string; ID 0 means
				// there is none.
				var reservation = new RailLoading_RailString_VehicleLoadingReservation(ID, vehicle.Properties.VehicleID);

				if (reservation.ID == 0)
				{
					// The final 0 marks this as a root reservation with no parent.
					reservation.AddReservation(vehicle.Properties.VehicleID, ID, rLoad.ID, rLoad.StringLoadingPosition, deckLetter, loadingCursor.CurrentLoadingPositionOnRailCarDeck, 0);
				}
				else
				{
					throw new Exception("Reservation for VIN: " + vin + " already exists.");
				}

				// AddReservation is expected to fill in ID, and a value still 0 is treated as a
				// failed insert.
				if (reservation.ID == 0)
				{
					throw new Exception("Unable to add vehicle reservation to rail string.");
				}


				scope.Complete();
				return rLoad;
			}
		}
		#endregion

		#region UpdateReserveVIN (vin, deckLetter, originalReservationID)
		/// <summary>
		/// Moves an unconfirmed reservation to a requested track and deck position by adding a new
		/// reservation whose parent is the original one. The original row is not changed here.
		/// </summary>
		public RailLoading_RailLoad UpdateReserveVIN(string vin, string deckLetter, int originalReservationID, int newTrackPosition, int newDeckPosition)
		{
			using (TxScope scope = new TxScope(TransactionScopeOption.Required))
			{
				var reservation = new RailLoading_RailString_VehicleLoadingReservation(originalReservationID);

				// A reservation counts as confirmed by either the flag or a set confirmation date.
				// The message shows deck letter and position run together, e.g. B3.
				if (reservation.Confirmed || reservation.ConfirmationDate != DateTime.MinValue)
				{
					var r = new RailLoading_RailLoad(reservation.RailLoadID);
					throw new Exception("The original reservation for vehicle: " + vin + " has already been confirmed to position: " + reservation.DeckLetter + reservation.ReservedPositionOnDeck + " on Railcar: " + r.RailCarIdentifier);
				}

				if (reservation.Cancelled || reservation.Confirmed || reservation.OverrideUnitLoadingPosition != 0)
				{
					throw new Exception("This reservation is closed and can not be updated. ");
				}

				// First throws if no rail load has the requested track position.
				var rLoad = RailLoads.Where(rlo => rlo.StringLoadingPosition == newTrackPosition).First();
				var vehicle = new Vehicle(vin);

				ValidateVINReservation(rLoad, vehicle, deckLetter, newDeckPosition);

				rLoad.ValidateVINPlacement(vehicle);

				var loadingCursor = FetchLoadingCursor(deckLetter);

				// Requests may not land behind the cursor. With the cursor at string 3 and deck 2:
				// track 2 is refused, track 3 deck 1 is refused, and track 3 deck 2 or track 4
				// deck 1 is allowed.
				if (newTrackPosition < loadingCursor.CurrentLoadingPositionOnRailString)
				{
					throw new Exception("Unable to load on Railcar: " + rLoad.RailCarIdentifier + " vehicles have been queued in later positions on rail string.");
				}

				if (newTrackPosition == loadingCursor.CurrentLoadingPositionOnRailString && newDeckPosition < loadingCursor.CurrentLoadingPositionOnRailCarDeck)
				{
					throw new Exception("Unable to reserve requested position on Railcar: " + rLoad.RailCarIdentifier + " vehicles have been queued in later positions on railcar.");
				}

				if (newTrackPosition > RailLoads.Count)
				{
					throw new Exception("Error: There is no railcar at requested track position: " + newTrackPosition.ToString());
				}

				// Looks up any reservation already holding this exact deck, track position and
				// deck position on the string.
				var newres = new RailLoading_RailString_VehicleLoadingReservation(ID, deckLetter, newTrackPosition, newDeckPosition);

				if (newres.ID == 0)
				{
					// Passing originalReservationID as the parent lets CancelReservation walk back
					// to the original reservation.
					newres.AddReservation(vehicle.Properties.VehicleID, ID, rLoad.ID, rLoad.StringLoadingPosition, deckLetter, newDeckPosition, originalReservationID);
				}
				else if (newres.VehicleID != vehicle.Properties.VehicleID)
				{
					throw new Exception("Requested Position on Railcar: " + rLoad.RailCarIdentifier + " is already reserved.");
				}

				if (newres.ID == 0)
				{
					throw new Exception("Unable to add vehicle reservation to rail string.");
				}


				scope.Complete();
				return rLoad;
			}
		}
		#endregion

		/// <summary>
		/// Throws when the car lacks the deck or the position exceeds its capacity. For example,
		/// with capacity 10, position 11 is refused and 10 is accepted; only the upper bound is
		/// checked.
		/// </summary>
		private void ValidateVINReservation(RailLoading_RailLoad rLoad, Vehicle vehicle, string deckLetter, int position)
		{
			RailLoading_RailLoad_Deck rDeck = rLoad.FetchDeck(deckLetter);
			
			if (rDeck == null)
			{
				throw new Exception("Deck: " + deckLetter + " does not exist on this Railcar, please update and try again.");
			}

			if (position > rDeck.Capacity)
			{
				throw new Exception("Position requested: " + position.ToString() + " does not exist on railcar: " + rLoad.RailCarIdentifier + ". Please check configured deck capacity.");
			}
		}

		#region EnqueueVINByReservation (vin, reservationID)
		/// <summary>
		/// Confirms a reservation by placing the vehicle on its reserved rail load and position,
		/// then advances the deck's cursor past it and returns that rail load.
		/// </summary>
		public RailLoading_RailLoad EnqueueVINByReservation(string vin, int railStringVehicleReservationID, int userID, int eventSourceID, int eventSourceRecordID, string driver)
		{
			using (TxScope scope = new TxScope(TransactionScopeOption.Required))
			{
				var vres = new RailLoading_RailString_VehicleLoadingReservation(railStringVehicleReservationID);
				
				if (vres.Cancelled || vres.Confirmed || vres.OverrideUnitLoadingPosition != 0)
				{
					throw new Exception("Reservation is closed and can not be confirmed.");
				}

				var v = new Vehicle(vin);

				var deckLetter = vres.DeckLetter;
				var positionOnDeck = vres.ReservedPositionOnDeck;

				// The rail load is found by the reservation's rail load ID, not by string
				// position.
				var rLoad = RailLoads.Where(lo => lo.ID == vres.RailLoadID).FirstOrDefault();

				// The reservation ID is passed so the position it already holds can be judged
				// open. The result is checked only after ValidateVINPlacement, so placement errors
				// surface first.
				var result = rLoad.ValidateOpenPosition(deckLetter, positionOnDeck, railStringVehicleReservationID);
				rLoad.ValidateVINPlacement(v);

				if (!result)
				{
					throw new Exception("Position: " + deckLetter + " " + positionOnDeck + " is not availabile on rail car:" + rLoad.RailCarIdentifier);
				}

				if (rLoad != null)
				{
					rLoad.EnqueueVehicleOnLoad(v, deckLetter, positionOnDeck, userID, eventSourceID, eventSourceRecordID, driver);
				}

				// The reservation is confirmed with the current local time.
				vres.ConfirmReservation(DateTime.Now);

				// The cursor is read fresh so values saved earlier in this transaction are seen.
				RailLoading_RailString_LoadingCursor loadingCursor = FetchLoadingCursor(deckLetter);
				var currentDeck = rLoad.Decks.Where(rdeck => rdeck.DeckLetter == deckLetter).FirstOrDefault();

				// The next position comes from the reservation, not the old cursor. With capacity
				// 10 and reserved deck position 4 on a deck with space left, the cursor moves to
				// deck position 5 on the same car. At position 10, or with no space left, it moves
				// to the next string position at deck position 1.
				if (vres.ReservedPositionOnDeck + 1 <= currentDeck.Capacity && currentDeck.Availability > 0)
				{
					loadingCursor.CurrentLoadingPositionOnRailCarDeck = vres.ReservedPositionOnDeck + 1;
				}
				else
				{

					loadingCursor.CurrentLoadingPositionOnRailString = vres.ReservedTrackStringLoadingPosition + 1;
					loadingCursor.CurrentLoadingPositionOnRailCarDeck = 1;
				}

				loadingCursor.SaveCursorValues();

				scope.Complete();

				return rLoad;
			}
		}
		#endregion

		#region GetActiveCursorRailLoad
		/// <summary>
		/// Returns the rail load at the deck cursor's string position, or null when no car has that
		/// position.
		/// </summary>
		private RailLoading_RailLoad GetActiveCursorRailLoad(string deckLetter)
		{
			Int32 posInString = FetchLoadingCursor(deckLetter).CurrentLoadingPositionOnRailString;
			return RailLoads.Where(rl => rl.StringLoadingPosition == posInString ).FirstOrDefault();
		}
		#endregion


		#endregion

		#region Static Methods

		/// <summary>
		/// Builds lightweight strings for one track and loading date. ArrivalDate is not read and
		/// stays at DateTime.MinValue.
		/// </summary>
		public static List<RailLoading_RailString> FetchStringsByTrackAndDate (int trackID, DateTime loadingDate)
		{
			RailLoading rl = new RailLoading();

			List<RailLoading_RailString> list = new List<RailLoading_RailString>();

			using (IDataReader dr = rl.RailString_FetchByTrackAndLoadingDate(trackID, loadingDate))
			{
				while(dr.Read())
				{
					list.Add(new RailLoading_RailString()
					{
						ID = dr.ReplaceNull<int>("fdRailStringID"),
						CreateDate = dr.ReplaceNull<DateTime>("fdCreateDate"),
						CreatedByUserID = dr.ReplaceNull<int>("fdCreatedByUserID"),
						LoadingDate = dr.ReplaceNull<DateTime>("fdLoadingDate"),
						TrackID = dr.ReplaceNull<int>("fdTrackID"),
						DepartureDate = dr.ReplaceNull<DateTime>("fdDepartureDate")
					});
				}
			}

			return list;
		}


		#endregion


		#region Public Methods - Delete, Depart, Arrive

		/// <summary>
		/// Refuses to delete while any rail load is attached, using the lazily read RailLoads list;
		/// the delete itself runs without a TxScope.
		/// </summary>
		public void Delete (Int32 userID)
		{

			if (this.RailLoads.Count > 0)
			{
				throw new Exception("Error: Unable to delete Rail Strings that contain Railcars. Please remove rail loads from string and try again.");
			}

			RailLoading rl = new RailLoading();
			rl.RailString_Delete(this.ID);
		}

		/// <summary>
		/// Marks the string departed in the database and then departs each rail load's GenericLoad
		/// with the same date and event details, in one transaction. DepartureDate on this object
		/// is set before the database call, so it keeps the new value even if a later step throws.
		/// </summary>
		public void Depart(Int32 userID, DateTime departureDate, Int32 eventSourceID, Int32 eventSourceRecordID)
		{
			using (TxScope scope = new TxScope(TransactionScopeOption.Required))
			{

				this.DepartureDate = departureDate;

				RailLoading rl = new RailLoading();
				rl.RailString_Depart(this.ID, departureDate);

				foreach (RailLoading_RailLoad rLoad in RailLoads)
				{
					GenericLoad gl = new GenericLoad(rLoad.LoadID);
					try
					{
						gl.Depart(departureDate, new EventLogItem(userID, eventSourceID, eventSourceRecordID));
					}
					catch (Exception ex)
					{
						// The error is recognised only by its message text. Any other exception is
						// rethrown, so Complete is never reached.
						if (ex.Message.Contains("does not have any vehicles on it.")) 	//If there are no Vehicles on the Load, Depart will throw an Error. We can Ignore.
						{
							continue;
						}
						else
						{
							throw ex;
						}
					}
				}

				scope.Complete();
			}
		}
		
		/// <summary>
		/// Mirrors Depart for arrival: it records the arrival date on the string, then on each rail
		/// load's GenericLoad, skipping loads that have no vehicles.
		/// </summary>
		public void Arrive(Int32 userID, DateTime arrivalDate, Int32 eventSourceID, Int32 eventSourceRecordID)
		{
			using (TxScope scope = new TxScope(TransactionScopeOption.Required))
			{
				this.ArrivalDate = arrivalDate;

				RailLoading rl = new RailLoading();
				rl.RailString_Arrive(this.ID, arrivalDate);

				foreach (RailLoading_RailLoad rLoad in RailLoads)
				{
					GenericLoad gl = new GenericLoad(rLoad.LoadID);
					try
					{
						gl.Arrive(arrivalDate, new EventLogItem(userID, eventSourceID, eventSourceRecordID));
					}
					catch (Exception ex)
					{
						if (ex.Message.Contains("does not have any vehicles on it."))		//If there are no Vehicles on the Load, Arrive will throw an Error. We can Ignore.
						{
							continue;
						}
						else
						{
							throw ex;
						}
					}
				}

				scope.Complete();
			}
		}
		#endregion

		/// <summary>
		/// Returns in-transit strings bound for a location. The optional start and end dates are
		/// passed through unchanged, and each string is filled from its row without a further
		/// query.
		/// </summary>
		public static List<RailLoading_RailString> FetchIntransitStringsByDestinationLocation(Int32 destinationLocationID, DateTime? start, DateTime? end)
		{
			RailLoading rl = new RailLoading();
			List<RailLoading_RailString> list = new List<RailLoading_RailString>();

			using (IDataReader dr = rl.RailString_FetchIntransitByDestinationLocation(destinationLocationID, start, end))
			{
				while (dr.Read())
				{
					list.Add(new RailLoading_RailString()
					{
						ID = dr.ReplaceNull<int>("fdRailStringID"),
						CreateDate = dr.ReplaceNull<DateTime>("fdCreateDate"),
						CreatedByUserID = dr.ReplaceNull<int>("fdCreatedByUserID"),
						LoadingDate = dr.ReplaceNull<DateTime>("fdLoadingDate"),
						TrackID = dr.ReplaceNull<int>("fdTrackID"),
						DepartureDate = dr.ReplaceNull<DateTime>("fdDepartureDate"),
						ArrivalDate = dr.ReplaceNull<DateTime>("fdArrivalDate")
					});
				}
			}

			return list;
		}

        /// <summary>
        /// Runs a stored procedure that reverses the loading positions of the cars in this string.
        /// A RailLoads list already cached on this object is not reloaded and keeps the old
        /// positions.
        /// </summary>
        public void ReverseLoadingPositions()
        {
            if (this.ID == 0)
            {
                // Refused for an unsaved string, since the procedure is keyed by ID.
                throw new Library.ValidationException("ID must be set on rail string before attempting to reverse it's order");
            }
            using (RALDERIAEntities db = new RALDERIAEntities())
            {
                db.railLoading_spRailStringLoadingPositionReverse(this.ID).FirstOrDefault().To<int>();
            }
        }
    }
}

using System;
using Melsabex.RALDERIA.EltaVik.DA;
using System.Data;
using Melsabex.Library;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    /// <summary>
    /// One vehicle's claimed track position and deck position on a rail string, plus the confirm,
    /// cancel and override state used to close or reroute that claim.
    /// </summary>
    public class RailLoading_RailString_VehicleLoadingReservation
    {
        public int ID { get; set; }
        public int VehicleID { get; set; }
        public int RailStringID { get; set; }
        public int RailLoadID { get; set; }
        public string DeckLetter { get; set; }
        public int ReservedPositionOnDeck { get; set; }
        public int ReservedTrackStringLoadingPosition { get; set; }
        public bool Confirmed { get; set; }
        public DateTime ConfirmationDate { get; set; }
        public int ParentReservationID { get; set; }
        public bool Cancelled { get; set; }
        public DateTime CancelledDate { get; set; }
        public DateTime CreateDate { get; set; }
        /// <summary>
        /// Override positions stay 0 until UpdateWithOverrides writes them; a nonzero unit override
        /// is treated as a closed reservation by CancelReservation.
        /// </summary>
        public int OverrideStringLoadingPosition { get; set; }
        public int OverrideUnitLoadingPosition { get; set; }


        public RailLoading_RailString_VehicleLoadingReservation()
        {
        }
        /// <summary>
        /// Fetch a reservation based on the id pk of the view. 
        /// </summary>
        /// <param name="vehicleReservationID"></param>
        public RailLoading_RailString_VehicleLoadingReservation(int vehicleReservationID)
            : this()
        {
            // Kept if the fetch returns no row, so the object can still address this ID while
            // every other field stays at its default.
            this.ID = vehicleReservationID;
            //No Validation Needed to load this record
            using (IDataReader d = new RailLoading().RailString_VehicleLoadingReservationFetchByID(vehicleReservationID))
            {
                // With several matching rows, the last one read supplies every field.
                while (d.Read())
                {
                    this.ReservedPositionOnDeck = d.ReplaceNull<int>("fdReservedUnitPosition");
                    this.ID = d.ReplaceNull<int>("fdRailStringReservationID");
                    this.RailLoadID = d.ReplaceNull<int>("fdReservedRailLoadID");
                    this.ReservedTrackStringLoadingPosition = d.ReplaceNull<int>("fdReservedTrackLoadingPosition");
                    this.Confirmed = d.ReplaceNull<bool>("fdConfirm");
                    this.CreateDate = d.ReplaceNull<DateTime>("fdCreateDate");
                    this.OverrideStringLoadingPosition = d.ReplaceNull<int>("fdNewTrackLoadingPosition");
                    this.OverrideUnitLoadingPosition = d.ReplaceNull<int>("fdNewUnitPosition");
                    this.VehicleID = d.ReplaceNull<int>("fdVehicleID");
                    this.ConfirmationDate = d.ReplaceNull<DateTime>("fdConfirmationDate");
                    this.Cancelled = d.ReplaceNull<bool>("fdCancelled");
                    this.CancelledDate = d.ReplaceNull<DateTime>("fdCancelledDate");
                    this.ParentReservationID = d.ReplaceNull<int>("fdParentReservationID");
                    this.DeckLetter = d.ReplaceNull<string>("fdReservedDeckLetter");
                    this.RailStringID = d.ReplaceNull<int>("fdRailStringID");
                }
            }
        }

        /// <summary>
        /// fetch vehicle loadinng reservation used by underride vehicle detail
        /// where I have the new locations of the vehicle and want to fetch the reservation
        /// </summary>
        public RailLoading_RailString_VehicleLoadingReservation(int railStringID, string deckLetter, int newTrackPosition, int newDeckPosition)
            : this()
        {

            // No field is pre-set here, so when no reservation sits at this position ID stays 0.
            using (IDataReader d = new RailLoading().RailString_VehicleLoadingReservationFetchByPosition(railStringID, deckLetter, newTrackPosition, newDeckPosition))
            {
                while (d.Read())
                {
                    this.ReservedPositionOnDeck = d.ReplaceNull<int>("fdReservedUnitPosition");
                    this.ID = d.ReplaceNull<int>("fdRailStringReservationID");
                    this.RailLoadID = d.ReplaceNull<int>("fdReservedRailLoadID");
                    this.ReservedTrackStringLoadingPosition = d.ReplaceNull<int>("fdReservedTrackLoadingPosition");
                    this.Confirmed = d.ReplaceNull<bool>("fdConfirm");
                    this.CreateDate = d.ReplaceNull<DateTime>("fdCreateDate");
                    this.OverrideStringLoadingPosition = d.ReplaceNull<int>("fdNewTrackLoadingPosition");
                    this.OverrideUnitLoadingPosition = d.ReplaceNull<int>("fdNewUnitPosition");
                    this.VehicleID = d.ReplaceNull<int>("fdVehicleID");
                    this.ConfirmationDate = d.ReplaceNull<DateTime>("fdConfirmationDate");
                    this.Cancelled = d.ReplaceNull<bool>("fdCancelled");
                    this.CancelledDate = d.ReplaceNull<DateTime>("fdCancelledDate");
                    this.ParentReservationID = d.ReplaceNull<int>("fdParentReservationID");
                    this.DeckLetter = d.ReplaceNull<string>("fdReservedDeckLetter");
                    this.RailStringID = d.ReplaceNull<int>("fdRailStringID");
                }
            }
        }

        /// <summary>
        /// Used to get reservation where you know the stringID and vehicle ID 
        /// </summary>
        /// <param name="railStringID"></param>
        /// <param name="vehicleID"></param>
        public RailLoading_RailString_VehicleLoadingReservation(int railStringID, int vehicleID)
            : this()
        {
            // These two are seeded so they still hold the caller's values when no reservation
            // matches; a found row then overwrites RailStringID with its stored value.
            this.RailStringID = railStringID;
            this.VehicleID = vehicleID;
            using (IDataReader d = new RailLoading().RailString_VehicleLoadingReservationFetchByRailStringAndVehicleID(railStringID, vehicleID))
            {
                while (d.Read())
                {
                    this.ReservedPositionOnDeck = d.ReplaceNull<int>("fdReservedUnitPosition");
                    this.ID = d.ReplaceNull<int>("fdRailStringReservationID");
                    this.RailLoadID = d.ReplaceNull<int>("fdReservedRailLoadID");
                    this.ReservedTrackStringLoadingPosition = d.ReplaceNull<int>("fdReservedTrackLoadingPosition");
                    this.Confirmed = d.ReplaceNull<bool>("fdConfirm");
                    // Cancelled is read here as well, because CancelReservation depends on it to
                    // refuse closed reservations.
                    this.Cancelled = d.ReplaceNull<bool>("fdCancelled");
                    this.CreateDate = d.ReplaceNull<DateTime>("fdCreateDate");
                    this.OverrideStringLoadingPosition = d.ReplaceNull<int>("fdNewTrackLoadingPosition");
                    this.OverrideUnitLoadingPosition = d.ReplaceNull<int>("fdNewUnitPosition");
                    this.ConfirmationDate = d.ReplaceNull<DateTime>("fdConfirmationDate");
                    this.CancelledDate = d.ReplaceNull<DateTime>("fdCancelledDate");
                    this.ParentReservationID = d.ReplaceNull<int>("fdParentReservationID");
                    this.DeckLetter = d.ReplaceNull<string>("fdReservedDeckLetter");
                    this.RailStringID = d.ReplaceNull<int>("fdRailStringID");
                }
            }
        }
        /// <summary>
        /// Update the reservation with override values, use this when coming
        /// out of interrupt, this fetches the vehicle loading reservation with
        /// the vehicle number for that string, railload and deckloaded on 
        /// and updates the reservation with the trackposition and deck position 
        /// on the rail unit. This way we can load the wagons, based on the track position
        /// value and allow the loader to provide decklocation override. Does not change
        /// the value for the cursor, because it is out of sequence and will come out of sysnc
        /// until completed.
        /// </summary>
        public void UpdateWithOverrides(int railStringVehicleReservationID, int trackPosition, int positionOnDeck)
        {
            //Update the overrides below in the DB in the Respective Table
            new RailLoading().RailString_VehicleLoadingReservationUpdateWithOverrides(railStringVehicleReservationID, trackPosition, positionOnDeck);
        }


        /// <summary>
        /// Fills the object from the arguments first, then stores the key the insert returns in ID,
        /// so the same instance can be confirmed or cancelled right away.
        /// </summary>
        public int AddReservation(int vehicleID, int railStringID, int railLoadID, int trackLoadingPostion, string deckLetter, int positionOnDeck, int parentReservationID)
        {
            this.VehicleID = vehicleID;
            this.RailLoadID = railLoadID;
            this.RailStringID = railStringID;
            this.ReservedTrackStringLoadingPosition = trackLoadingPostion;
            this.DeckLetter = deckLetter;
            this.ReservedPositionOnDeck = positionOnDeck;
            this.ParentReservationID = parentReservationID;

            RailLoading rail = new RailLoading();

            this.ID = rail.RailString_VehicleLoadingReservation_Insert(vehicleID, railStringID, railLoadID, trackLoadingPostion, deckLetter, positionOnDeck, parentReservationID);
            return this.ID;
        }

        /// <summary>
        /// Used by the railString_VehicleLoadingReservation table, this marks the vehicle as confirmed
        /// allowing the load to be considered completed, this can be undone manually if necessary by user
        /// </summary>
        /// <returns></returns>
        public void ConfirmReservation(DateTime confirmationDate)
        {
            // Uses the current ID without checking it; on an instance that was never loaded or
            // added, ID is 0.
            new RailLoading().RailString_VehicleLoadingReservation_Confirm(this.ID, confirmationDate);
        }

        /// <summary>
        /// Used by the railString_VehicleLoadingReservation table, this marks the cancelled bit true, allowing
        /// the reserved position to be considered ok to load other vehicles, gets set to null if accidentally set
        /// and you need to reset, if you mark both cancelled and confirmed, I may need some stored procedure logic
        /// to return overrides, but this should not be possible, operator can undo this.
        /// </summary>
        /// <returns></returns>
        public void CancelReservation(DateTime cancellationDate)
        {
            // A reservation that is already cancelled, confirmed or has a unit override counts as
            // closed; only the unit override is checked, not the track override.
            if (this.Cancelled || this.Confirmed || this.OverrideUnitLoadingPosition != 0)
            {
                throw new Exception("Reservation is closed and can not be cancelled.");
            }
            // Only the database row changes, so this instance keeps Cancelled false until it is
            // fetched again.
            new RailLoading().RailString_VehicleLoadingReservation_Cancel(this.ID, cancellationDate);
        }

    }
}

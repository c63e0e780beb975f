/*
 * Wraps the rail-loading stored procedures for tracks, rail strings, rail loads, decks, loading
 * cursors and vehicle loading reservations. Every method builds a new Hashtable of named
 * parameters and runs one procedure in the railLoading schema on the RALDERIA connection. It
 * returns a data reader, a DataSet, the procedure's @RETURN_VALUE cast to Int32, or nothing. The
 * class holds no fields, so calls do not affect each other here, and any required order is up to
 * the caller and the database. The caller owns each returned IDataReader and should dispose it,
 * since IDataReader is IDisposable.
 */
using System;
using Melsabex.Library;
using Melsabex.Data;
using System.Collections;
using System.Data;
using System.Data.SqlClient;

namespace Melsabex.RALDERIA.EltaVik.DA
{
    public class RailLoading
    {
        public System.Data.IDataReader Track_FetchByID(int trackID)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@TrackID", trackID);
            return Melsabex.Data.SqlData.GetDataReader("RALDERIA", "[railLoading].[spTrackFetchByID]", htbParams, System.Data.CommandType.StoredProcedure);
        }

        public int RailLoad_Insert(Int32 railStringID, Int32 loadID, Int32 loadingPosition, Int32 destinationLocationID, String railCarID, Int32 createdByUserID)
        {

            Hashtable htbParams = new Hashtable();
            htbParams.Add("@RailStringID", railStringID);
            htbParams.Add("@LoadID", loadID);
            htbParams.Add("@LoadingPosition", loadingPosition);
            htbParams.Add("@RailCarDestinationLocationID", destinationLocationID);
            htbParams.Add("@CreatedByUserID", createdByUserID);
            htbParams.Add("@RailCarIdentifier", railCarID);

            // Execute; send back an int.
            Hashtable hashReturn = SqlData.RunSql("RALDERIA", "[railLoading].[spRailLoadInsert]", htbParams, CommandType.StoredProcedure);
            // The unboxing cast throws if the procedure leaves @RETURN_VALUE null or of another
            // type; the same holds for every @RETURN_VALUE read in this class.
            return ((Int32)hashReturn["@RETURN_VALUE"]);
        }

        public System.Data.IDataReader RailLoad_FetchByID(int railLoadID)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@RailLoadID", railLoadID);
            return Melsabex.Data.SqlData.GetDataReader("RALDERIA", "[railLoading].[spRailLoadFetchByID]", htbParams, System.Data.CommandType.StoredProcedure);
        }

        /// <summary>
        /// Decks hang off a rail load here: this fetch and Deck_Insert both key on the rail load
        /// ID.
        /// </summary>
        public System.Data.IDataReader RailLoad_FetchDecksByRailLoadID(int railLoadID)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@RailLoadID", railLoadID);
            return Melsabex.Data.SqlData.GetDataReader("RALDERIA", "[railLoading].[spRailLoadDecksFetchByRailLoadID]", htbParams, System.Data.CommandType.StoredProcedure);

        }

        public System.Data.IDataReader Tracks_FetchByLocationID(int locationID)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@LocationID", locationID);
            return Melsabex.Data.SqlData.GetDataReader("RALDERIA", "[railLoading].[spTracksFetchByLocationID]", htbParams, System.Data.CommandType.StoredProcedure);
        }

        public System.Data.IDataReader Deck_FetchByID(int deckID)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@DeckID", deckID);
            return Melsabex.Data.SqlData.GetDataReader("RALDERIA", "[railLoading].[spDeckFetchByID]", htbParams, System.Data.CommandType.StoredProcedure);

        }

        /// <summary>
        /// Decrease the Availability of the deck by 1.
        /// </summary>
        /// <param name="deckID"></param>
        public void Deck_DecrementAvailability(Int32 deckID)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@DeckID", deckID);
            // Nothing is returned, so the caller cannot tell from this method whether the deck's
            // availability actually changed.
            SqlData.RunSql("RALDERIA", "[railLoading].[spDeckDecrementAvailabilityByID]", htbParams, System.Data.CommandType.StoredProcedure);
        }

        /// <summary>
        /// Increment the Availability of the deck by 1.
        /// </summary>
        /// <param name="deckID"></param>
        public void Deck_IncrementAvailability(Int32 deckID)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@DeckID", deckID);
            SqlData.RunSql("RALDERIA", "[railLoading].[spDeckIncrementAvailabilityByID]", htbParams, System.Data.CommandType.StoredProcedure);
        }

        /// <summary>
        /// Fetch the Rail Loads of the Rail String.
        /// </summary>
        /// <param name="railStringID"></param>
        public System.Data.IDataReader RailLoads_FetchByRailStringID(Int32 railStringID)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@RailStringID", railStringID);
            // Returns the rail loads belonging to one rail string;
            // RailLoads_FetchDisplayFieldsByRailStringID runs a different procedure on the same
            // key.
            return Melsabex.Data.SqlData.GetDataReader("RALDERIA", "[railLoading].[spRailLoadsFetchByRailStringID]", htbParams, System.Data.CommandType.StoredProcedure);
        }

        /// <summary>
        /// Returns the ID of the next open RailLoad on the deck.
        /// </summary>
        /// <param name="deckLetter"></param>
        /// <param name="railStringID"></param>
        /// <returns></returns>
        public System.Int32 RailString_FetchNextOpenLoadOnDeck(String deckLetter, Int32 railStringID)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@deckLetter", deckLetter);
            htbParams.Add("@RailStringiD", railStringID);
            // The answer comes back through @RETURN_VALUE rather than a result set, so only a
            // single ID can be returned.
            Hashtable hashReturn = SqlData.RunSql("RALDERIA", "[railLoading].[spFetchNextOpenRailLoadIDByDeckLetter]", htbParams, CommandType.StoredProcedure);
            return ((Int32)hashReturn["@RETURN_VALUE"]);
        }

        /// <summary>
        /// Inserts a new RailString and sends back its ID.
        /// </summary>
        /// <returns>Int32 - Return the ID for the new RailString</returns>
        public Int32 RailString_Insert(Int32 trackID, DateTime loadingDate, Int32 createdByUserID, Int32? rakeID = null)
        {

            Hashtable htbParams = new Hashtable();
            htbParams.Add("@TrackID", trackID);
            htbParams.Add("@LoadingDate", loadingDate);
            htbParams.Add("@CreatedByUserID", createdByUserID);
            htbParams.Add("@RakeID", rakeID);

            // Execute; send back an int.
            Hashtable hashReturn = SqlData.RunSql("RALDERIA", "[railLoading].[spRailStringInsert]", htbParams, CommandType.StoredProcedure);
            return ((Int32)hashReturn["@RETURN_VALUE"]);

        }

        public System.Data.IDataReader RailString_FetchByRailStringID(int railStringID)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@RailStringID", railStringID);
            return Melsabex.Data.SqlData.GetDataReader("RALDERIA", "[railLoading].[spRailStringFetchByID]", htbParams, System.Data.CommandType.StoredProcedure);
        }

        /// <summary>
        /// The three arguments are added under their own names; the order of Add calls does not
        /// matter to a Hashtable.
        /// </summary>
        public System.Data.IDataReader RailString_FetchByRailCarAndLoadingDate(int trackID, String railCarIdentifier, DateTime loadingDate)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@RailCarIdentifier", railCarIdentifier);
            htbParams.Add("@TrackID", trackID);
            htbParams.Add("@LoadingDate", loadingDate);
            return Melsabex.Data.SqlData.GetDataReader("RALDERIA", "[railLoading].[spRailStringFetchByTrackRailCarLoadingDate]", htbParams, System.Data.CommandType.StoredProcedure);
        }

        /// <summary>
        /// Reads a loading cursor by the ID that RailString_LoadingCursor_Insert returns.
        /// </summary>
        public System.Data.IDataReader RailString_LoadingCursor_Fetch(int loadingCursorID)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@LoadingCursorID", loadingCursorID);
            return Melsabex.Data.SqlData.GetDataReader("RALDERIA", "[railLoading].[spRailStringLoadingCursorFetchByID]", htbParams, System.Data.CommandType.StoredProcedure);
        }

        public System.Int32 RailString_LoadingCursor_Insert(Int32 railStringID, String deckLetter, Int32 currentRailCarLoadingPositionOnRailString,
                                                Int32 currentLoadingPositionOnRailCar)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@RailStringID", railStringID);
            htbParams.Add("@NextDeckPosition", currentLoadingPositionOnRailCar);
            htbParams.Add("@NextRailLoadingPosition", currentRailCarLoadingPositionOnRailString);
            htbParams.Add("@DeckLetter", deckLetter);

            // Execute; send back an int.
            Hashtable hashReturn = SqlData.RunSql("RALDERIA", "[railLoading].[spRailStringLoadingCursorInsert]", htbParams, CommandType.StoredProcedure);
            return ((Int32)hashReturn["@RETURN_VALUE"]);
        }

        public System.Int32 RailString_LoadingCursor_Update(Int32 cursorID, Int32 currentRailCarLoadingPositionOnRailString,
                                                Int32 currentLoadingPositionOnRailCar)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@RailStringLoadingCursorID", cursorID);
            htbParams.Add("@NextDeckPosition", currentLoadingPositionOnRailCar);
            htbParams.Add("@NextRailLoadingPosition", currentRailCarLoadingPositionOnRailString);

            // Execute; send back an int.
            Hashtable hashReturn = SqlData.RunSql("RALDERIA", "[railLoading].[spRailStringLoadingCursorUpdate]", htbParams, CommandType.StoredProcedure);
            return ((Int32)hashReturn["@RETURN_VALUE"]);
        }


        /// <summary>
        /// Takes the same track and loading date as RailString_FetchByRailCarAndLoadingDate, but
        /// without a rail car identifier to narrow the result.
        /// </summary>
        public System.Data.IDataReader RailString_FetchByTrackAndLoadingDate(int trackID, DateTime loadingDate)
        {

            Hashtable htbParams = new Hashtable();
            htbParams.Add("@TrackID", trackID);
            htbParams.Add("@LoadingDate", loadingDate);
            return Melsabex.Data.SqlData.GetDataReader("RALDERIA", "[railLoading].[spRailStringsFetchByTrackIDandLoadingDate]", htbParams, System.Data.CommandType.StoredProcedure);

        }

        /// <summary>
        /// Looks a cursor up by the same two values RailString_LoadingCursor_Insert stores, as an
        /// alternative to the cursor ID.
        /// </summary>
        public System.Data.IDataReader RailString_LoadingCursor_FetchByRailStringAndDeckLetter(int railStringID,
                                                                                               String deckLetter)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@RailStringID", railStringID);
            htbParams.Add("@DeckLetter", deckLetter);
            return Melsabex.Data.SqlData.GetDataReader("RALDERIA", "[railLoading].[spRailStringLoadingCursorFetchByRailStringIDandDeckLetter]", htbParams, System.Data.CommandType.StoredProcedure);
        }

        /// <summary>
        /// Finds a vehicle's reservation within one rail string by the pair of IDs.
        /// </summary>
        public System.Data.IDataReader RailString_VehicleLoadingReservationFetchByRailStringAndVehicleID(int railStringID, int vehicleID)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@RailStringID", railStringID);
            htbParams.Add("@VehicleID", vehicleID);

            return Melsabex.Data.SqlData.GetDataReader("RALDERIA", "[railLoading].[spRailStringLoadingReservationFetchByRailStringAndVehicle]", htbParams, System.Data.CommandType.StoredProcedure);

        }


        public System.Data.IDataReader RailString_VehicleLoadingReservationFetchByID(Int32 vehicleReservationID)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@RailStringReservationID", vehicleReservationID);

            return Melsabex.Data.SqlData.GetDataReader("RALDERIA", "[railLoading].[spRailStringLoadingReservationFetchByID]", htbParams, System.Data.CommandType.StoredProcedure);

        }

      
        /// <summary>
        /// Sends only the reservation ID and the two new positions; the vehicle, deck letter and
        /// rail load are not passed and are left to the procedure. Nothing is returned.
        /// </summary>
        public void RailString_VehicleLoadingReservationUpdateWithOverrides(Int32 railStringVehicleReservationID, Int32 trackPosition, Int32 positionOnDeck)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@RailStringReservationID", railStringVehicleReservationID);
            htbParams.Add("@NewTrackLoadingPosition", trackPosition);
            htbParams.Add("@NewPositionOnDeck", positionOnDeck);

            SqlData.RunSql("RALDERIA", "[railLoading].[RailStringLoadingReservationUpdateWithOverrides]", htbParams, CommandType.StoredProcedure);
        }

        public Int32 RailString_VehicleLoadingReservation_Insert(Int32 vehicleID, Int32 railStringID, Int32 railLoadID, Int32 trackLoadingPostion, String deckLetter, Int32 positionOnDeck, Int32 parentReservationID)
        {

            Hashtable htbParams = new Hashtable();
            htbParams.Add("@VehicleID", vehicleID);
            htbParams.Add("@RailStringID", railStringID);
            htbParams.Add("@ReservedRailLoadID", railLoadID);
            htbParams.Add("@ReservedTrackLoadingPosition", trackLoadingPostion);
            htbParams.Add("@ReservedDeckLetter", deckLetter);
            htbParams.Add("@ReservedUnitPosition", positionOnDeck);            
            htbParams.Add("@ParentReservationID", parentReservationID.ToDBNull(0));


            // Execute; send back an int.
            Hashtable hashReturn = SqlData.RunSql("RALDERIA", "[railLoading].[spRailStringLoadingReservationInsert]", htbParams, CommandType.StoredProcedure);
            return ((Int32)hashReturn["@RETURN_VALUE"]);

        }

        public Int32 RailString_VehicleLoadingReservation_InsertOverride(Int32 vehicleID, Int32 railStringID, Int32 railLoadID, Int32 newTrackPosition, String deckLetter, Int32 newDeckPosition, Int32 originalReservationID)
        {

            Hashtable htbParams = new Hashtable();
            htbParams.Add("@VehicleID", vehicleID);
            htbParams.Add("@RailStringID", railStringID);
            htbParams.Add("@ReservedRailLoadID", railLoadID);
            htbParams.Add("@ReservedTrackLoadingPosition", newTrackPosition);
            htbParams.Add("@ReservedDeckLetter", deckLetter);
            htbParams.Add("@ReservedUnitPosition", newDeckPosition);
            htbParams.Add("@OriginalReservationID", originalReservationID.ToDBNull(0));
            

            // Execute; send back an int.
            Hashtable hashReturn = SqlData.RunSql("RALDERIA", "[railLoading].[spRailStringLoadingReservationInsertOverride]", htbParams, CommandType.StoredProcedure);
            return ((Int32)hashReturn["@RETURN_VALUE"]);

        }

        /// <summary>
        /// The confirmation date comes from the caller, so the timestamp stored is whatever the
        /// caller supplies.
        /// </summary>
        public void RailString_VehicleLoadingReservation_Confirm(Int32 railStringLoadingReservationID, DateTime confirmationDate)
        {

            Hashtable htbParams = new Hashtable();
            htbParams.Add("@RailStringLoadingReservationID", railStringLoadingReservationID);
            htbParams.Add("@ConfirmDate", confirmationDate);

            SqlData.RunSql("RALDERIA", "[railLoading].[spRailStringLoadingReservation_Confirm]", htbParams, CommandType.StoredProcedure);
        }

        /// <summary>
        /// Like Confirm, the cancellation date is supplied by the caller rather than taken here.
        /// </summary>
        public void RailString_VehicleLoadingReservation_Cancel(Int32 railStringLoadingReservationID, DateTime cancellationDate)
        {

            Hashtable htbParams = new Hashtable();
            htbParams.Add("@RailStringLoadingReservationID", railStringLoadingReservationID);
            htbParams.Add("@CancellationDate", cancellationDate);

            SqlData.RunSql("RALDERIA", "[railLoading].[spRailStringLoadingReservation_Cancel]", htbParams, CommandType.StoredProcedure);
        }

        public System.Data.IDataReader RailString_VehicleLoadingReservation_FetchOpenByRailStringID(Int32 railStringID)
        {

            Hashtable htbParams = new Hashtable();
            htbParams.Add("@RailStringID", railStringID);

            // Returns the rail string's open reservations; what counts as open is decided inside
            // the procedure.
            return Melsabex.Data.SqlData.GetDataReader("RALDERIA", "[railLoading].[spRailStringLoadingReservationFetchOpenByRailStringID]", htbParams, System.Data.CommandType.StoredProcedure);

            
        }

        /// <summary>
        /// Returns a DataSet, not a reader, so the result can be used after the call without the
        /// caller managing a live reader.
        /// </summary>
        public System.Data.DataSet Deck_FetchCapacitiesByRailEquipmentID(int railEquipmentID)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@RailEquipmentID", railEquipmentID);
            return Melsabex.Data.SqlData.GetDataSet("RALDERIA", "[railLoading].[spDeckCapacityByModelFetchCapacityByRailEquipmentID]", htbParams, System.Data.CommandType.StoredProcedure, "");
        }

        public System.Data.DataSet RailLoad_FetchRailEquipment()
        {
            // Passes null instead of a parameter table because this procedure takes no parameters.
            return Melsabex.Data.SqlData.GetDataSet("RALDERIA", "[railLoading].[spRailEquipmentFetchAll]", null, System.Data.CommandType.StoredProcedure, "");
        }

        public System.Data.IDataReader RailLoads_FetchDisplayFieldsByRailStringID(int railStringID)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@RailStringID", railStringID);
            return Melsabex.Data.SqlData.GetDataReader("RALDERIA", "[railLoading].[spRailLoadFetchDisplayFieldsByRailStringID]", htbParams, System.Data.CommandType.StoredProcedure);

        }


        public int Equipment_FetchByRailEquipmentID(int railEquipmentID)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@RailEquipmentID", railEquipmentID);
            Hashtable hashReturn = SqlData.RunSql("RALDERIA", "[railLoading].[spEquipmentFetchIDbyRailEquipmentID]", htbParams, CommandType.StoredProcedure);
            return ((Int32)hashReturn["@RETURN_VALUE"]);

        }

        /// <summary>
        /// Records the equipment ID against a rail car number through spEquipmentDetailsInsert and
        /// returns nothing.
        /// </summary>
        public void RailLoad_SetRailEquipmentIDForRailcar(String railCarNumber, int railEquipmentID)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@RailCarNumber", railCarNumber);
            htbParams.Add("@RailEquipmentID", railEquipmentID);
            SqlData.RunSql("RALDERIA", "[railLoading].[spEquipmentDetailsInsert]", htbParams, CommandType.StoredProcedure);
        }

        public Int32 Deck_Insert(int railLoadID, int capacity, int availability, string deckLetter, int createdByUserID)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@RailLoadID", railLoadID);
            htbParams.Add("@DeckCapacity", capacity);
            htbParams.Add("@DeckAvailability", availability);
            htbParams.Add("@DeckLetter", deckLetter);
            htbParams.Add("@CreatedByUserID", createdByUserID);
            // Execute; send back an int.
            Hashtable hashReturn = SqlData.RunSql("RALDERIA", "[railLoading].[spDeckInsert]", htbParams, CommandType.StoredProcedure);
            return ((Int32)hashReturn["@RETURN_VALUE"]);
        }


        /// <summary>
        /// Runs spRailLoadDelete and sends the acting user's ID along with the rail load ID.
        /// </summary>
        public void RailLoad_DisableByID(Int32 railLoadID, int userID)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@RailLoadID", railLoadID);
            htbParams.Add("@UserID", userID);
            SqlData.RunSql("RALDERIA", "[railLoading].[spRailLoadDelete]", htbParams, CommandType.StoredProcedure);
        }

        /// <summary>
        /// Sets capacity and availability together in one call, so both new values must be
        /// supplied.
        /// </summary>
        public void Deck_UpdateCapacity(int deckID, int newCapacity, int newAvailability)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@DeckID", deckID);
            htbParams.Add("@NewCapacity", newCapacity);
            htbParams.Add("@NewAvailability", newAvailability);
            SqlData.RunSql("RALDERIA", "[railLoading].[spDeckUpdateCapacity]", htbParams, CommandType.StoredProcedure);

        }

        public void RailLoad_UpdateRailCarLoadingPositionDestination(int ID, string txtRailCarNumber, int loadingPosition, int destinationID)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@RailLoadID", ID);
            htbParams.Add("@LoadingPosition", loadingPosition);
            htbParams.Add("@RailCarNumber", txtRailCarNumber);
            htbParams.Add("@DestinationLocationID", destinationID);
            SqlData.RunSql("RALDERIA", "[railLoading].[spRailLoadUpdateRailCarLoadingPositionDestination]", htbParams, CommandType.StoredProcedure);
        }

        /// <summary>
        /// Removes a rail string by ID and reports nothing back to the caller.
        /// </summary>
        public void RailString_Delete(int ID)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@RailStringID", ID);
            SqlData.RunSql("RALDERIA", "[railLoading].[spRailStringDelete]", htbParams, CommandType.StoredProcedure);
        }

        /// <summary>
        /// Stores the caller's departure date on the rail string; RailString_Arrive does the same
        /// for the arrival date.
        /// </summary>
        public void RailString_Depart(int ID, DateTime departureDate)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@RailStringID", ID);
            htbParams.Add("@DepartureDate", departureDate);
            SqlData.RunSql("RALDERIA", "[railLoading].[spRailStringUpdateDepartureDate]", htbParams, CommandType.StoredProcedure);
        }

        public System.Data.IDataReader RailString_VehicleLoadingReservationFetchByPosition(int railStringID, String deckLetter, Int32 newTrackPosition, Int32 newDeckPosition)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@RailStringID", railStringID);
            htbParams.Add("@DeckLetter", deckLetter);
            htbParams.Add("@TrackPosition", newTrackPosition);
            htbParams.Add("@UnitPosition", newDeckPosition);

            return Melsabex.Data.SqlData.GetDataReader("RALDERIA", "[railLoading].[spRailStringLoadingReservationFetchByPosition]", htbParams, System.Data.CommandType.StoredProcedure);

        }

        public System.Data.DataSet RailLoad_FetchValidRouteCodes(int railLoadID)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@RailLoadID", railLoadID);
            // Returns the route codes as a DataSet, keyed only by the rail load.
            return Melsabex.Data.SqlData.GetDataSet("RALDERIA", "[railLoading].[spRailLoadFetchValidRouteCodes]", htbParams, System.Data.CommandType.StoredProcedure, "");

        }

        public Int32 Deck_Delete(Int32 ID)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@RailLoadDeckID", ID);
            Hashtable hashReturn = SqlData.RunSql("RALDERIA", "[railLoading].[spDeckDeleteById]", htbParams, CommandType.StoredProcedure);
            return ((Int32)hashReturn["@RETURN_VALUE"]);            
        }

        /// <summary>
        /// Stores the caller's arrival date on the rail string.
        /// </summary>
        public void RailString_Arrive(int ID, DateTime arrivalDate)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@RailStringID", ID);
            htbParams.Add("@ArrivalDate", arrivalDate);
            SqlData.RunSql("RALDERIA", "[railLoading].[spRailStringUpdateArrivalDate]", htbParams, CommandType.StoredProcedure);
        }

        /// <summary>
        /// Either bound of the arrival range may be null; a null bound is added to the table as is.
        /// </summary>
        public System.Data.IDataReader RailString_FetchIntransitByDestinationLocation(int destinationLocationID, DateTime? start, DateTime? end)
        {
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@DestinationLocationID", destinationLocationID);
            htbParams.Add("@StartArrivalRange", start);
            htbParams.Add("@EndArrivalRange", end);

            return Melsabex.Data.SqlData.GetDataReader("RALDERIA", "[railLoading].[spRailStringFetchIntransitStrings]", htbParams, System.Data.CommandType.StoredProcedure);
        }

        /// <summary>
        /// Lists the reserved vehicles of a rail string for unloading; the VIN narrows the list
        /// to one vehicle.
        /// </summary>
        public System.Data.IDataReader RailStringLoading_UnloadVehicleSelect(int railStringID, String VIN)
        {
            // VIN is added even when it is null, so the procedure always receives the key.
            Hashtable htbParams = new Hashtable();
            htbParams.Add("@RailStringID", railStringID);
            htbParams.Add("@VIN", VIN);

            return Melsabex.Data.SqlData.GetDataReader("RALDERIA", "[railLoading].[spRailStringLoadingUnloadVehicleSelect]", htbParams, System.Data.CommandType.StoredProcedure);
        }
    }
}

using System;
using System.Linq;
using Melsabex.Library;
using Melsabex.RALDERIA.EltaVik.DA;
using System.Data;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    /// <summary>
    /// available cursor locations for rail loading on current railstring, should always auto increment without interuption
    /// when coming out of interuption, use Override DEckposition and override TrackPosition, cursor should govern 
    /// this is where user will see where they will load next truck
    /// </summary>
    public class RailLoading_RailString_LoadingCursor
    {
        /// <summary>
        /// ID of 0 means no row has been saved yet, and SaveCursorValues inserts instead of
        /// updating in that case.
        /// </summary>
        public int ID { get; set; }
        public int CurrentLoadingPositionOnRailString { get; set; }
        public int CurrentLoadingPositionOnRailCarDeck { get; set; }
        public String DeckLetter { get; set; }
        public DateTime CreateDate { get; set; }
        public int RailStringID { get; set; }

        public RailLoading_RailString_LoadingCursor()
        {
        }

        public RailLoading_RailString_LoadingCursor(int loadingCursorID)
            : this()
        {
            //Load specific values from the DataBase,
            //Instead of sending all the parameters to the DB, just load the Values here into 
            //This Object
            this.ID = loadingCursorID;
            // The ID is set before the fetch so the object keeps it if no row comes back; every
            // other field then stays at its default.
            using (IDataReader d = new RailLoading().RailString_LoadingCursor_Fetch(loadingCursorID))
            {
                // If the reader returns several rows, each one overwrites the fields and the last
                // row wins.
                while (d.Read())
                {
                    this.CurrentLoadingPositionOnRailCarDeck = d.ReplaceNull<int>("fdNextDeckPosition");
                    this.CurrentLoadingPositionOnRailString = d.ReplaceNull<int>("fdNextRailLoadingPosition");
                    this.CreateDate = d.ReplaceNull<DateTime>("fdCreateDate");
                    this.RailStringID = d.ReplaceNull<int>("fdRailStringID");
                    this.DeckLetter = d.ReplaceNull<string>("fdDeckLetter");
                    this.ID = d.ReplaceNull<int>("fdRailStringLoadingCursorID");
                }
            }
        }

        /// <summary>
        /// The rail string ID and deck letter are set up front, so when no cursor exists for this string and deck,
        /// ID stays 0 and a later save inserts a new row.
        /// </summary>
        public RailLoading_RailString_LoadingCursor(int railStringID, string deckLetter) : this()
        {
            //attempt to fetch by the currently saved rail string selected by the UI
            //Load specific values from the DataBase,
            //Instead of sending all the parameters to the DB, just load the Values here into 
            //This Object
            this.RailStringID = railStringID;
            this.DeckLetter = deckLetter;
            using (IDataReader d = new RailLoading().RailString_LoadingCursor_FetchByRailStringAndDeckLetter(railStringID, deckLetter))
            {
                while (d.Read())
                {
                    this.CurrentLoadingPositionOnRailCarDeck = d.ReplaceNull<int>("fdNextDeckPosition");
                    this.CurrentLoadingPositionOnRailString = d.ReplaceNull<int>("fdNextRailLoadingPosition");
                    this.CreateDate = d.ReplaceNull<DateTime>("fdCreateDate");
                    this.RailStringID = d.ReplaceNull<int>("fdRailStringID");
                    this.DeckLetter = d.ReplaceNull<string>("fdDeckLetter");
                    this.ID = d.ReplaceNull<int>("fdRailStringLoadingCursorID");
                }
            }
        }

        /// <summary>
        /// Inserts or updates a row in the database table based on the information stored in the current object instance.
        /// </summary>
        public void SaveCursorValues()
        {
            //Save based on work above, Insert/Update
            if (this.ID == 0)
            {
                //Insert
                this.ID = this.Insert();
            }
            else
            {
                //Update
                this.Update();
            }
        }
        #region Insert/Update

        /// <summary>
        /// Insert a row into the database table for the current object instance.
        /// </summary>
        /// <returns>The newly inserted value of item's key</returns>
        private int Insert()
        {
            // Holds the new key returned by the insert procedure; SaveCursorValues stores it as ID
            // so later saves become updates.
            int intResult;

            //Execute the procedure
            intResult = new RailLoading().RailString_LoadingCursor_Insert(this.RailStringID, this.DeckLetter, this.CurrentLoadingPositionOnRailString, this.CurrentLoadingPositionOnRailCarDeck);
            return intResult;
        }

        /// <summary>
        /// Update the current object instance in the database table.
        /// </summary>
        private int Update()
        {
            //Execute the procedure
            return new RailLoading().RailString_LoadingCursor_Update(this.ID, this.CurrentLoadingPositionOnRailString, this.CurrentLoadingPositionOnRailCarDeck);
        }
        #endregion
    }
}

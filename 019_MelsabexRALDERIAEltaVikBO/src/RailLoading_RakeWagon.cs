using System;
using System.Collections.Generic;
using System.Linq;
using Melsabex.Library;
using Melsabex.RALDERIA.EltaVik.DA;
using System.Data;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.Common;
using System.Transactions;
using Melsabex.Transactions;
using Melsabex.RALDERIA.EltaVik.Entity;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    /// <summary>
    /// One wagon in a rake. LoadingPosition is its place in the rake's order, kept as a sequence
    /// starting at 1 with no gaps.
    /// </summary>
    public class RailLoading_RakeWagon
    {
        public int ID { get; set; }
        public int RakeID { get; set; }
        public DateTime CreateDate { get; set; }
        public string WagonNumber { get; set; }
        public int LoadingPosition { get; set; }
        public int DeckCount { get; set; }
        public int EquipmentID { get; set; }

        public RailLoading_RakeWagon() { }

        /// <summary>
        /// Does not call the default constructor; when the ID is not found every field stays at its
        /// default, including ID 0.
        /// </summary>
        public RailLoading_RakeWagon(int wagonID)
        {
            using (RALDERIAEntities dc = new RALDERIAEntities())
            {
                var wagon = dc.railLoading_spRakeWagonFetchByID(wagonID).FirstOrDefault();
                if (wagon != null)
                {
                    this.ID = wagonID;
                    this.RakeID = wagon.fdRakeID;
                    this.CreateDate = wagon.fdCreateDate;
                    this.WagonNumber = wagon.fdRailCarNumber;
                    this.LoadingPosition = wagon.fdLoadingPosition;
                    // A null deck count from the database is read as 0 decks.
                    this.DeckCount = wagon.fdDeckCount.HasValue ? wagon.fdDeckCount.GetValueOrDefault() : 0;
                    this.EquipmentID = wagon.fdEquipmentID;
                }
            }
        }

        public void Delete()
        {
            if (this.ID == 0)
            {
                throw new ValidationException("ID must be set on wagon before delete called.");
            }
            using (RALDERIAEntities dc = new RALDERIAEntities())
            {
                dc.railLoading_spRakeWagonDeleteByID(this.ID);
            }
        }

        public static List<railLoading_spRakeWagonFetchByRakeID_Result> FetchByRakeID(int rakeID)
        {
            using (RALDERIAEntities dc = new RALDERIAEntities())
            {
                return dc.railLoading_spRakeWagonFetchByRakeID(rakeID).ToList();
            }
        }

        /// <summary>
        /// Runs the wagon and all of its decks in one transaction, so a validation failure or a
        /// failed deck leaves nothing behind.
        /// </summary>
        public void Insert(int rakeID, string railCarNumber, int loadingPosition, List<RailLoading_RakeWagonDeck> pendingDecks, int equipmentID)
        {
            using (TxScope ts = new TxScope(TransactionScopeOption.Required))
            {
                using (RALDERIAEntities dc = new RALDERIAEntities())
                {
                    //The insert is marked as inserting whether or not the create was successfull, the
                    //user should refresh after creating to see if it was successfull for now.
                    List<railLoading_spRakeWagonFetchByRakeID_Result> wagons = RailLoading_RakeWagon.FetchByRakeID(rakeID);
                    if (wagons.Where(w => w.fdRailCarNumber == railCarNumber).ToList().Count > 0)
                    {
                        throw new ValidationException("Error: Wagon number entered is already on this Rake.");
                    }
                    if (wagons.Where(rl => rl.fdLoadingPosition == loadingPosition).ToList().Count > 0)
                    {
                        throw new ValidationException("Loading Postion: " + loadingPosition + " is already used on this string. Please update and try again.");
                    }
                    // Every wagon on a rake must have the same deck count. Example: if the rake's
                    // wagons have 2 decks, a wagon with 3 pending decks is rejected.
                    if (wagons.Where(rl => rl.fdDeckCount != pendingDecks.Count).ToList().Count > 0)
                    {
                        throw new ValidationException("Error: Equipment entered is not valid for this rake. Number of decks must match for all rail loads on the string.");
                    }
                    // New positions must be between 1 and the count plus 1. Example: with 4
                    // wagons, position 6 is rejected and 5 appends; a lower free value is not
                    // checked.
                    if (loadingPosition > (wagons.Count + 1))
                    {
                        throw new ValidationException("Loading postion must occur in sequence and may not exceed number of railcars on the string.");
                    }
                    GenericLoad g = new GenericLoad();


                    this.ID = dc.railLoading_spRakeWagonInsert(railCarNumber, rakeID, loadingPosition, equipmentID).FirstOrDefault().To<int>();
                    // The fields are only set when the insert returned a key; the decks below are
                    // still tried, and each fails with ID 0, which rolls the transaction back.
                    if (this.ID != 0)
                    {
                        this.WagonNumber = railCarNumber;
                        this.RakeID = rakeID;
                        this.LoadingPosition = loadingPosition;
                        this.EquipmentID = equipmentID;
                    }

                    foreach (RailLoading_RakeWagonDeck d in pendingDecks)
                    {
                        d.RakeWagonID = this.ID;
                        d.Capacity = d.Capacity;

                        d.InsertDeck();
                        if (d.ID == 0)
                        {
                            throw new Exception("unable to create Deck: " + d.DeckLetter);
                        }
                    }
                    // Without Complete, leaving the scope rolls back the wagon and any decks
                    // already written.
                    ts.Complete();
                }
            }
        }

        /// <summary>
        /// Swaps with the wagon at position - 1; at position 1 there is none and nothing changes.
        /// Both updates run outside any transaction, so if the second fails the positions repeat.
        /// </summary>
        public void LoadingPositionMoveUp()
        {
            //The user has requested that the wagon be moved back in the sequence
            //by replacing x with the loading position - 1 and x -1 with the 
            //loading position + 1

            var wagonBefore =  RailLoading_RakeWagon.FetchByRakeID(this.RakeID).Where(rl => rl.fdLoadingPosition == (this.LoadingPosition - 1)).FirstOrDefault();
            if (wagonBefore != null)
            {

                //Secondary AND PRIMARY Call Method that Gets a Wagon by ID
                RailLoading_RakeWagon activeRakeWagon = new RailLoading_RakeWagon(wagonBefore.fdRakeWagonID);
                
                //Update its loading position to be the same as it's replacement
                activeRakeWagon.Update(wagonBefore.fdRailCarNumber, this.LoadingPosition, wagonBefore.fdEquipmentID);

                //now update the replacement to be the loading position - 1 of x (this)
                this.Update(this.WagonNumber, this.LoadingPosition - 1, this.EquipmentID);

                // Update already sets LoadingPosition when it succeeds, so the object matches the
                // database. Example: position 3 becomes 2 in both.
                //we now have completed the swap
            }
        }
        /// <summary>
        /// Mirror of LoadingPositionMoveUp. It swaps with position + 1, and the last wagon is left
        /// unchanged.
        /// </summary>
        public void LoadingPositionMoveDown()
        {
            //The user has requested that the wagon be moved forward in the sequence
            //by replacing x with the loading position + 1 and x + 1 with the 
            //loading position

            var wagonAfter =  RailLoading_RakeWagon.FetchByRakeID(this.RakeID).Where(rl => rl.fdLoadingPosition == (this.LoadingPosition + 1)).FirstOrDefault();
            if (wagonAfter != null)
            {

                //Secondary AND PRIMARY Call Method that Gets a Wagon by ID
                RailLoading_RakeWagon activeRakeWagon = new RailLoading_RakeWagon(wagonAfter.fdRakeWagonID);
                
                //Update its loading position to be the same as it's replacement
                activeRakeWagon.Update(wagonAfter.fdRailCarNumber, this.LoadingPosition, wagonAfter.fdEquipmentID);

                //now update the replacement to be the loading position + 1 of x (this)
                this.Update(this.WagonNumber, this.LoadingPosition + 1, this.EquipmentID);

                // Same as in MoveUp: Update has already applied + 1, so the object matches the
                // database.
                //we now have completed the swap
            }


        }
        public void Update(string railCarNumber, int loadingPosition, int equipmentID)
        {
            //update  just send all always

            using (RALDERIAEntities dc = new RALDERIAEntities())
            {
                // A result of 0 means no row was updated, and the object keeps its old values.
                if (dc.railLoading_spRakeWagonUpdateByID(this.ID, railCarNumber, loadingPosition, equipmentID).FirstOrDefault().To<int>() != 0)
                {
                    this.WagonNumber = railCarNumber;
                    this.EquipmentID = equipmentID;
                    this.LoadingPosition = loadingPosition;
                }
            }
        }

        public RailLoading_RakeWagonDeck FetchDeck(string deckLetter)
        {
            // Compares deck letters exactly, including case. With no match the ID is 0 and null is
            // returned.
            int deckID = RailLoading_RakeWagonDeck.FetchByWagonID(this.ID).Where(d => d.fdDeckLetter == deckLetter).Select(d => d.fdRakeWagonDeckID).FirstOrDefault().To<int>();
            if (deckID != 0)
            {
                return new RailLoading_RakeWagonDeck(deckID);
            }
            return null;
        }
    }
}

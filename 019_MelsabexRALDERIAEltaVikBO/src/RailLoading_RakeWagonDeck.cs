/*
 * Maps one rake wagon deck onto stored procedures, each method opening and disposing its own
 * RALDERIAEntities context. An instance gets its ID either from InsertDeck, after RakeWagonID,
 * DeckLetter and Capacity are set, or from the ID constructor. Delete, Update and UpdateCapacity
 * act on that ID and throw ValidationException while it is 0.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.Library;
using Melsabex.Common;
using Melsabex.RALDERIA.EltaVik.Entity;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    public class RailLoading_RakeWagonDeck
    {
      
        #region Properties

        public string DeckLetter { get; set; }

        public int RakeWagonID { get; set; }

        public int Capacity { get; set; }

        public int ID { get; set; }

        #endregion

        #region Public Methods

        public void InsertDeck()
        {
            using (RALDERIAEntities entities = new RALDERIAEntities())
            {
                // The first result is converted to int and kept as ID, so later Delete or Update
                // calls on this instance target the new row.
                ID = entities.railLoading_spRakeWagonDeckInsert(RakeWagonID, DeckLetter, Capacity).FirstOrDefault().To<int>();
            }
        }

        #endregion

        public RailLoading_RakeWagonDeck()
        { 
        }



        public RailLoading_RakeWagonDeck(int deckID)
        {
            using (RALDERIAEntities entities = new RALDERIAEntities())
            {
                railLoading_spRakeWagonDeckFetchByRakeWagonDeckID_Result deckDetails = entities.railLoading_spRakeWagonDeckFetchByRakeWagonDeckID(deckID).FirstOrDefault();

                // With no matching row, ID stays 0 and the properties keep their defaults, so
                // Delete and Update then throw. RakeWagonID is not loaded here.
                if (deckDetails != null)
                {
                    this.ID = deckID;
                    this.DeckLetter = deckDetails.fdDeckLetter;
                    this.Capacity = deckDetails.fdDeckCapacity;
                }
            }
        }

        public void Delete()
        {
            if (ID == 0)
            { throw new ValidationException("ID must be set on rake wagon deck before delete is called."); }

            int rowsAffected = 0;
            using (RALDERIAEntities entities = new RALDERIAEntities())
            {
                rowsAffected = entities.railLoading_spRakeWagonDeckDeleteById(ID).FirstOrDefault().To<int>();
            }

            // A zero result means no row was removed, and it is reported as a general Exception,
            // not a ValidationException.
            if (rowsAffected == 0)
            {
                throw new Exception("Unable to delete Deck: " + DeckLetter);
            }
        }

        public static List<railLoading_spRakeWagonDeckFetchByRakeWagonID_Result> FetchByWagonID(int wagonID)
        {
            using (RALDERIAEntities entities = new RALDERIAEntities())
            {
                return entities.railLoading_spRakeWagonDeckFetchByRakeWagonID(wagonID).ToList();
            }
        }

        /// <summary>
        /// Sends only ID and Capacity, through the same procedure as UpdateCapacity, so DeckLetter
        /// changes are not written.
        /// </summary>
        public void Update()
        {
            if (ID == 0)
            { throw new ValidationException("ID must be set on rake wagon deck before update is called."); }

            using (RALDERIAEntities entities = new RALDERIAEntities())
            {
                entities.railLoading_spRakeWagonDeckUpdateCapacity(ID, Capacity).ToList();
            }
            
        }

        public void UpdateCapacity(int capacity)
        {
            if (ID == 0)
            { throw new ValidationException("ID must be set on rake wagon deck before updatecapacity is called."); }

            // Capacity changes before the call, so a failing procedure still leaves the new value
            // on the instance.
            Capacity = capacity;

            using (RALDERIAEntities entities = new RALDERIAEntities())
            {
                entities.railLoading_spRakeWagonDeckUpdateCapacity(ID, Capacity).ToList();
            }
        }

        
    }
}

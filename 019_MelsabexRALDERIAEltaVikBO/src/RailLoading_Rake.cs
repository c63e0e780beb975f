/*
 * Holds one rake's record and moves it to and from the database through stored procedures on a
 * RALDERIAEntities context, opening and disposing a fresh context in each call. The ID constructor
 * copies the fetched row into the properties. Insert checks the number and customer before calling
 * the insert procedure and keeps the returned key as ID. Update sends the carrier and active state
 * for a rake whose ID is already set, usually one loaded through the ID constructor.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Melsabex.Library;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.Common;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    public class RailLoading_Rake
    {
        public int ID { get; set; }
        public string RakeNumber { get; set; }
        public int? DefaultCarrierID { get; set; }
        public int CustomerID { get; set; }
        public DateTime CreateDate { get; set; }
        public bool Active { get; set; }
        public int? ActiveChangedUserID { get; set; }
        public DateTime? LastActiveChangedDate { get; set; }

        public RailLoading_Rake()
        { 
        }

        /// <summary>
        /// When the procedure returns no row, every property keeps its default, so ID stays 0 and a
        /// later Update call throws.
        /// </summary>
        public RailLoading_Rake(int rakeID):this()
        {
            using (RALDERIAEntities dc = new RALDERIAEntities())
            {
                var rake = dc.railLoading_spRakeFetchByID(rakeID).FirstOrDefault();
                if (rake != null)
                {
                    this.ID = rakeID;
                    this.RakeNumber = rake.fdRakeNumber;
                    this.DefaultCarrierID = rake.fdDefaultCarrierID;
                    this.CustomerID = rake.fdCustomerID;
                    this.CreateDate = rake.fdCreateDate;
                    this.Active = rake.fdActive;
                    this.LastActiveChangedDate = rake.fdDateActiveChanged;
                    this.ActiveChangedUserID = rake.fdActiveChangedUserID;
                }
            }
        }

        public static List<railLoading_spRakeFetchByCustomerID_Result> FetchRakesByCustomerID(int customerID)
        {
            using (RALDERIAEntities dc = new RALDERIAEntities())
            {
                // ToList reads the results while the context is still open; a lazy query returned
                // from here would be enumerated only after the context had been disposed.
                return dc.railLoading_spRakeFetchByCustomerID(customerID).ToList();
            }
        }

        public void Insert(string rakeNumber, int customerID, int defaultCarrierID)
        {
            this.RakeNumber = rakeNumber;
            this.CustomerID = customerID;
            this.DefaultCarrierID = defaultCarrierID;
            ValidateInsert();
            using (RALDERIAEntities dc = new RALDERIAEntities())
            {

                //The insert is marked as inserting whether or not the create was successfull, the
                //user should refresh after creating to see if it was successfull for now.
                this.ID = dc.railLoading_spRakeInsert(rakeNumber, customerID, defaultCarrierID).FirstOrDefault().To<int>();

            }
            // A returned key of 0 counts as a failed insert, and the message names a rake number
            // already used by an active rake as the likely cause.
            if (this.ID == 0)
            {
                throw new Melsabex.Library.ValidationException("Unable to create rake, please check that the name is Unique to the active rakes.");
            }
        }
        /// <summary>
        /// defaultCarrierID goes straight to the procedure and is not copied into DefaultCarrierID
        /// on this object.
        /// </summary>
        public void Update(int? defaultCarrierID, bool active, int activeChangedUserID)
        {
            //update  just send all always
            if (this.Active != active)
            {
                // A change of active state needs a nonzero user ID. When active equals the current
                // value, the stored user and date are sent back unchanged.
                if (activeChangedUserID == 0)
                {
                    throw new Melsabex.Library.ValidationException("Rake Exception: If you update Active, the changed userID must be sent.");
                }
                //Force the changed information
                this.Active = active;
                this.ActiveChangedUserID = activeChangedUserID;
                this.LastActiveChangedDate = System.DateTime.Now;
            }

            if (this.ID == 0)
            {
                throw new Melsabex.Library.ValidationException("ID must be set on Rake before Update can be called.");
            }
            using (RALDERIAEntities dc = new RALDERIAEntities())
            {
                // FirstOrDefault makes the procedure run; its returned value is not used.
                dc.railLoading_spRakeUpdateByID(this.ID, defaultCarrierID, this.Active, this.ActiveChangedUserID, this.LastActiveChangedDate).FirstOrDefault();
            }

        }
        private void ValidateRequiredFields()
        {
            if (this.RakeNumber == "")
            {
                throw new Melsabex.Library.ValidationException("Rake Number is Required.");
            }
            if (this.CustomerID == 0)
            {
                throw new Melsabex.Library.ValidationException("CustomerID is Required.");
            }
        }
        private void ValidateInsert()
        {
            ValidateRequiredFields();
            // Rake numbers of up to 255 characters pass, and one of 256 fails. The required-field
            // checks run first, so their messages take precedence.
            if (this.RakeNumber.Length > 255)
            {
                throw new Melsabex.Library.ValidationException("Rake Number must be less than 255 characters");
            }
        }

    }
}

using System;
using System.Collections.Generic;
using System.Linq;
using System.Data.Objects;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.BO;
using System.ComponentModel.DataAnnotations;
using System.Transactions;
using Melsabex.Transactions;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    /// <summary>
    /// Main place for all location to carrier relationships
    /// </summary>
    public class LocationCarrier : Log_LoggibleEntityBase
    {
        #region Overrides
        /// <summary>
        /// The logging base class is handed the runtime type, so subclasses log as themselves.
        /// </summary>
        protected override Type ChildType
        {
            get { return this.GetType(); }
        }

        protected override object CurrentChildObjectInstance
        {
            get { return this; }
        }
        #endregion

        #region Attributes
        /// <summary>
        /// Location carrier ID
        /// </summary>
        [Required(ErrorMessage = "Carrier Location ID is required.")]
        public int CarrierLocationID
        { get; set; }

        /// <summary>
        /// Carrier ID
        /// </summary>
        [Required(ErrorMessage = "Carrier ID is required.")]
        public int CarrierID { get; set; }

        /// <summary>
        /// Location ID
        /// </summary>
        [Required(ErrorMessage = "Location ID is required.")]
        public int LocationID { get; set; }
        #endregion

        #region Constructors
        /// <summary>
        /// Constructor
        /// </summary>
        public LocationCarrier()
            : base("CARRIERLOC")
        {
        }

        /// <summary>
        /// Constructor
        /// </summary>
        /// <param name="carrierLocationID">Carrier location Id</param>
        public LocationCarrier(int carrierLocationID)
            : this()
        {
            // IDs of zero or less skip the database and leave every property at its default of
            // zero.
            if (carrierLocationID > 0)
            {
                using (RALDERIAEntities context = new RALDERIAEntities())
                {
                    spLocationCarrierSelectByCarrierLocationID_Result obj = context.spLocationCarrierSelectByCarrierLocationID(carrierLocationID).FirstOrDefault();
                    // An unknown ID also leaves the defaults, so callers cannot tell "not found"
                    // from an invalid ID.
                    if (obj != null)
                    {
                        this.CarrierLocationID = obj.fdCarrierLocationID;
                        this.CarrierID = obj.fdCarrierID;
                        this.LocationID = obj.fdLocationID;
                    }
                }
            }
        }
        #endregion

        #region Methods
        /// <summary>
        /// Get the carriers assigned to a location for a user
        /// </summary>
        /// <param name="locationID">Location ID</param>
        /// <returns>Collection of Locations that show up in the left hand side in the Location to Carrier Maintenance screen</returns>
        public static List<spLocationCarrierSelectByLocationIDByUserID_Result> GetLocationCarrierByLocationIDByUserID(int locationID, int userID, bool showActiveOnly)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                // The list is built before the context is disposed, because deferred results would
                // fail afterwards.
                return context.spLocationCarrierSelectByLocationIDByUserID(locationID, userID, showActiveOnly).ToList();
            }
        }

        /// <summary>
        /// Mappings the between a carrier and a location
        /// </summary>
        /// <param name="carrierID">Carrier ID</param>
        /// <param name="locationID">Location ID</param>
        /// <returns>Primary key of newly inserted record</returns>
        public static int Insert(int carrierID, int locationID)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                decimal? id = context.spLocationCarrierInsert(
                    carrierID,
                    locationID).FirstOrDefault();

                // Throws InvalidOperationException when the procedure returns no ID, and the
                // decimal is truncated to an int.
                return (int)id.Value;
            }
        }
      
        /// <summary>
        /// Delete a carrier to location mapping, and add to the event log
        /// </summary>
        /// <param name="locCarrier">LocationCarrier business object instance</param>
        /// <param name="src">Log_EventSource business object instance</param>
        public void Delete(LocationCarrier locCarrier, Log_EventSource src)
        {
            // The event code written to the log for this entity type "CARRIERLOC".
            string evtCode = "DELETE";

            // The delete and the log entry share one transaction, so either both persist or
            // neither does.
            using (TxScope tx = new TxScope(TransactionScopeOption.Required))
            {
                using (RALDERIAEntities context = new RALDERIAEntities())
                {
                    // The return value is discarded, so deleting a mapping that is absent still
                    // writes a log entry.
                    int? retval = context.spLocationCarrierDelete(locCarrier.CarrierID, locCarrier.LocationID).FirstOrDefault();
                }

                // now log the event
                base.LogEvent(evtCode, locCarrier.LocationID, src);

                // commit the transaction, all done.
                tx.Complete();
            }
        }

        /// <summary>
        /// Get Location Carrier Insert/Delete event history
        /// </summary>
        /// <param name="locationID">Location ID</param>
        /// <returns>List of events logged for the specified location ID</returns>
        public static List<spEntityEventsFetchAllByEntityTypeCodeEntityID_Result> LocationCarrierHistory(int locationID)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                // This entity type code must match the one passed to the base constructor, or the
                // history finds no events.
                return context.log_spEntityEventsFetchAllByEntityTypeCodeEntityID("CARRIERLOC", locationID).ToList();
            }
        }
        #endregion
    }
}

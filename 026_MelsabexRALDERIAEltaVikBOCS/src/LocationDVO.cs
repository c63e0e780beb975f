/*
 * Wraps repair-location stored procedures from the entity model. Lookups return materialized lists
 * or a single row, while the insert and delete calls run their procedure and read its first
 * result. Each method opens and disposes its own context, so the methods are independent of each
 * other.
 */
using System.Collections.Generic;
using System.Linq;

using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.Entity;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class LocationDVO
    {
        #region FIELDS

        public int LocationID { get; set; }
        public string LocationName { get; set; }

        #endregion

        public static List<dvo_spDVORepairLocationFetch_Result> GetRepairLocations(int userID, int manufacturerID)
        {
            using (RALDERIAEntities db = new RALDERIAEntities())
            {
                return db.dvo_spDVORepairLocationFetch(userID, manufacturerID).ToList();
            }
        }

        #region DHDC DVO CODE

        /// <summary>
        /// When manufacturerID is omitted, null is passed through to the procedure.
        /// </summary>
        public static List<dvo_spDVOLocationSelectChildLocations_Result> GetChildLocations(int locationID, int? manufacturerID = null)
        {
            using (RALDERIAEntities db = new RALDERIAEntities())
            {
                return db.dvo_spDVOLocationSelectChildLocations(locationID, manufacturerID).ToList();
            }
        }

        public static dvo_spDVOLocationFetchByLocationID_Result GetDVOLocationByLocationID(int locationID)
        {
            using (RALDERIAEntities db = new RALDERIAEntities())
            {
                // Yields null when the procedure returns no row.
                return db.dvo_spDVOLocationFetchByLocationID(locationID).FirstOrDefault();
            }
        }

        public static void ChildLocationInsert(int parentLocationID, int childLocationID)
        {
            using (RALDERIAEntities db = new RALDERIAEntities())
            {
                // The returned value is read here but is not passed back to the caller.
                int? retVal = db.dvo_spDVOChildLocationInsert(parentLocationID, childLocationID).FirstOrDefault();                
            }
        }

        public static int DVOLocationInsert(int locationID)
        {
            using (RALDERIAEntities db = new RALDERIAEntities())
            {
                int? retVal = db.dvo_spDVOLocationInsert(locationID).FirstOrDefault();
                // Reading Value throws InvalidOperationException when the procedure returns no row
                // or a null value, because retVal is then an empty int?.
                return retVal.Value;
            }
        }

        public static void DVOLocationDelete(int locationID)
        {
            using (RALDERIAEntities db = new RALDERIAEntities())
            {
                int? retVal = db.dvo_spDVOLocationDelete(locationID).FirstOrDefault();
            }
        }

        #endregion

    }



}

/*
 * Records spot-inventory scans of a VIN at a location through one insert procedure with two entry
 * points. Insert passes a real user ID and leaves the five trailing procedure arguments null.
 * CasperInsert passes 0 as the user ID and fills those five slots with the device operator, event
 * source ID, event source record ID, work date and event date. Both treat a missing or zero
 * returned ID as failure and throw, so a caller never gets a silent skip.
 */
using System;
using System.Linq;
using System.Data.Objects;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.BO;
using Melsabex.RALDERIA.EltaVik.BusinessEntity;
using System.Transactions;
using Melsabex.Casper.Entity;
using Melsabex.Casper.EntityDataModel;
using System.Data.SqlClient;


namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class LocationSpotInventory
    {
        #region Methods
        /// <summary>
        /// Create new Spot Inventory Record
        /// </summary>
        /// <param name="locationID">Location ID</param>
        /// <param name="vin">VIN</param>
        /// <param name="userID">User ID</param>
        /// <param name="latitude">Latitude</param>
        /// <param name="longitude">Longitude</param>
        /// <param name="utcScanDate">Scan date and time in UTC</param>
        public static void Insert(
            int locationID,
            string vin,
            int userID,
            string latitude,
            string longitude,
            DateTime utcScanDate)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                // The five nulls sit in the device operator, event source, event source record,
                // work date and event date positions that CasperInsert fills.
                decimal? id = context.spLocationSpotInventoryInsert(
                    locationID,
                    vin,
                    utcScanDate,
                    userID,
                    latitude,
                    longitude,
                    null,
                    null,
                    null,
                    null,
                    null).FirstOrDefault();

                // A null or zero ID means no row was reported as added; the throw carries the VIN,
                // and the using block still disposes the context.
                if (id == null || id == 0)
                {
                    throw new Exception("Inventory Failed to Insert for VIN: " + vin);
                }
            }
        }

        public static void CasperInsert(
            int locationID,
            string vin,
            DateTime utcScanDate,
            string deviceOperator,
            string latitude,
            string longitude,
            int eventSourceID,
            int eventSourceRecordID,
            DateTime workDate,
            DateTime eventDate
            )
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                // User ID is fixed at 0 here, and the device operator and event values go into the
                // slots Insert leaves null.
                decimal? id = context.spLocationSpotInventoryInsert(
                    locationID, 
                    vin, 
                    utcScanDate, 
                    0, 
                    latitude, 
                    longitude, 
                    deviceOperator, 
                    eventSourceID, 
                    eventSourceRecordID, 
                    workDate, 
                    eventDate).FirstOrDefault();

                // Same failure rule as Insert: a null or 0 ID from the procedure raises an
                // exception naming the VIN.
                if (id == null || id == 0)
                {
                    throw new Exception("Inventory Failed to Insert for VIN: " + vin);
                }
            }
        }
        #endregion
    }
}

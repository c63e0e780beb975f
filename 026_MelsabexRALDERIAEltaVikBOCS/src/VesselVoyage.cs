/*
 * Wraps the vessel voyage stored procedures: each static or instance method opens its own
 * RALDERIAEntities context, runs one procedure and returns its first scalar, one row, or a list.
 * SelectTransitEDIUnsent builds a VesselVoyage per row for a carrier and fills each one's Vehicles
 * list from a second query per voyage. Most scalar methods unwrap FirstOrDefault().Value, so an
 * empty or null result throws InvalidOperationException instead of yielding 0. The instance
 * methods read none of the object's properties and work only from their arguments.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.EltaVik.BO.CS;
using System.Data.SqlClient;
using Melsabex.RALDERIA.DA;
using Melsabex.Library;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class VesselVoyage
    {
        public int VesselVoyageID { get; set; }
        public int VesselID { get; set; }
        public string Voyage { get; set; }
        public int LocationID { get; set; }
        public DateTime? ScheduledArrivalDate { get; set; }
        public DateTime? ScheduledDepartureDate { get; set; }
        public string BookingNumber { get; set; }
        /// <summary>
        /// Filled by SelectTransitEDIUnsent with the voyage's vehicle links.
        /// </summary>
        public List<VehicleVesselVoyageXref> Vehicles { get; set; }

        /// <summary>
        /// Default constructor
        /// </summary>
        public VesselVoyage() 
        {
            // Starting with an empty list lets SelectTransitEDIUnsent call Add directly, so
            // objects built here never have a null Vehicles list.
            Vehicles = new List<VehicleVesselVoyageXref>();     
        }

        /// <summary>
        /// Returns one VesselVoyage per unsent transit row for the carrier, each with its vehicle
        /// links attached; with no rows the result is an empty list, not null.
        /// </summary>
        public static List<VesselVoyage> SelectTransitEDIUnsent(int carrierID)
        {
            List<VesselVoyage> outputList = new List<VesselVoyage>();
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                List<Entity.dbo_spVesselVoyageSelectTransitEDIUnsent_Result> rs = context.dbo_spVesselVoyageSelectTransitEDIUnsent(carrierID).ToList();
                // ToList never returns null; a count of 0 skips straight to returning the empty
                // list.
                if ((rs != null) && (rs.Count > 0))
                {
                    foreach (Entity.dbo_spVesselVoyageSelectTransitEDIUnsent_Result sp in rs)
                    {
                        VesselVoyage vesselVoyage = new VesselVoyage();
                        vesselVoyage.VesselVoyageID = sp.fdVesselVoyageID;
                        vesselVoyage.VesselID = sp.fdVesselID;
                        vesselVoyage.Voyage = sp.fdVoyage;
                        vesselVoyage.LocationID = sp.fdLocationID;
                        vesselVoyage.ScheduledArrivalDate = sp.fdScheduledArrivalDate;
                        vesselVoyage.ScheduledDepartureDate = sp.fdScheduledDepartureDate;
                        vesselVoyage.BookingNumber = sp.fdBookingNumber;

                        // This lookup runs once per voyage row, so ten voyages mean ten extra
                        // queries; each returned row is copied into a new VehicleVesselVoyageXref
                        // below.
                        List<Entity.dbo_spVehicleVesselVoyageSelectTransitEDIUnsentByVesselVoyageID_Result> vehicleResult = Melsabex.RALDERIA.EltaVik.BO.CS.VehicleVesselVoyageXref.SelectTransitEDIUnsentByVesselVoyageID(sp.fdVesselVoyageID);
                        if ((vehicleResult != null) && (vehicleResult.Count > 0))
                        {
                            foreach (Entity.dbo_spVehicleVesselVoyageSelectTransitEDIUnsentByVesselVoyageID_Result vehicleRow in vehicleResult)
                            {
                                VehicleVesselVoyageXref vehicleXref = new VehicleVesselVoyageXref();
                                vehicleXref.VehicleVesselVoyageXrefID = vehicleRow.fdVehicleVesselVoyageXrefID;
                                vehicleXref.VehicleID = vehicleRow.fdVehicleID;
                                vehicleXref.VehicleEventID = vehicleRow.fdVehicleEventID;
                                vehicleXref.VesselVoyageID = vehicleRow.fdVesselVoyageID;
                                vesselVoyage.Vehicles.Add(vehicleXref);
                            }
                        }
                        // A voyage with no unsent vehicles is still added, with an empty Vehicles
                        // list.
                        outputList.Add(vesselVoyage);
                    }
                }
            }
            return outputList;
        }

        /// <summary>
        /// Insert a new record into the database for VesselVoyage
        /// </summary>
        /// <param name="vesselID"></param>
        /// <param name="voyage"></param>
        /// <param name="locationID"></param>
        /// <param name="scheduledArrivalDate"></param>
        /// <param name="scheduledDepartureDate"></param>
        /// <returns></returns>
        public static int Insert(int vesselID, string voyage, int locationID, DateTime? scheduledArrivalDate, DateTime? scheduledDepartureDate, int destinationLocationID)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                // The procedure's first value is unwrapped with .Value; an empty or null result
                // throws rather than returning 0.
                int rs = context.dbo_spVesselVoyageInsert(vesselID, voyage, locationID, scheduledArrivalDate, scheduledDepartureDate, destinationLocationID).FirstOrDefault().Value;
                return rs;
            }
        }

        /// <summary>
        /// Update an existing record in the database for VesselVoyage
        /// </summary>
        /// <param name="vesselVoyageID"></param>
        /// <param name="scheduledArrivalDate"></param>
        /// <param name="scheduledDepartureDate"></param>
        /// <returns></returns>
        public static int Update(int vesselVoyageID, DateTime? scheduledArrivalDate, DateTime? scheduledDepartureDate)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                // Only the two scheduled dates are sent; a null for either is passed through to
                // the procedure as is.
                int rs = context.dbo_spVesselVoyageUpdate(vesselVoyageID, scheduledArrivalDate, scheduledDepartureDate).FirstOrDefault().Value;
                return rs;
            }
        }

        /// <summary>
        /// Select a VesselVoyageID from the database based on a VesselID and Voyage
        /// </summary>
        /// <param name="vesselID"></param>
        /// <param name="voyage"></param>
        /// <returns></returns>
        public static int SelectIDByVesselIDVoyage(int vesselID, string voyage, int originLocationID, int destinationLocationID)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                // All four values go to the lookup; when nothing matches, the .Value unwrap throws
                // instead of giving 0 as a not-found marker.
                int rs = context.dbo_spVesselVoyageSelectIDByVesselIDVoyage(vesselID, voyage, originLocationID, destinationLocationID).FirstOrDefault().Value;
                return rs;
            }
        }
               
        /// <summary>
        /// Select Booking Number from the Database based on LoadID
        /// </summary>
        /// <param name="loadID"></param>
        /// <returns></returns>

        public static string SelectBookingNumberByLoadID(int loadID)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                // A string result needs no unwrap, so when no row matches this returns null
                // instead of throwing.
                string rs = context.dbo_spVesselVoyageSelectBookingNumberByLoadID(loadID).FirstOrDefault();
                return rs;
            }
        }

        /// <summary>
        ///  Select Load ID from the Database based on Vessel Voyage ID
        /// </summary>
        /// <param name="vesselVoyageID"></param>

        public static int SelectLoadIDByVesselVoyageID(int vesselVoyageID)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                // No matching voyage makes .Value throw, so callers get no 0 marker to test.
                int rs = context.dbo_spVesselVoyageSelectLoadID(vesselVoyageID).FirstOrDefault().Value;
                return rs;
            }
        }

        /// <summary>
        /// Update Load ID by vessel voayage id from the Database based on Vessel Voyage ID
        /// </summary>
        /// <returns></returns>
        public static int UpdateLoadIDByVesselVoyageID(int vesselVoyageID, int loadID)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                // Sends the new load ID for the voyage and returns the procedure's first value,
                // unwrapped like the other scalar calls.
                int rs = context.dbo_spVesselVoyageUpdateLoadID(vesselVoyageID, loadID).FirstOrDefault().Value;
                return rs;
            }
        }

        /// <summary>
        /// The parameters VesselVoyageID and BookingNumber hide the properties of the same names,
        /// so the object's own values are never used here.
        /// </summary>
        public int UpdateBookingNumber (int VesselVoyageID, string BookingNumber)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                int Result = context.spVesselVoyageUpdateBookingNumber(VesselVoyageID, BookingNumber).FirstOrDefault().Value;
                return (Result);
            }
        }

        /// <summary>
        /// Changes the booking number and destination in a single procedure call, with the same
        /// parameter shadowing as UpdateBookingNumber.
        /// </summary>
        public int UpdateBookingNumberDestinationLocation(int VesselVoyageID, string BookingNumber, int DestLocationID)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                int Result = context.spVesselVoyageUpdateBookingNumberDestination(VesselVoyageID, BookingNumber, DestLocationID).FirstOrDefault().Value;
                return (Result);
            }
        }

        /// <summary>
        /// Update the Vessel Voyage DestinationLocationID of the existing records in the VesselVoyage table from Load's destinationLocationID
        /// </summary>
        /// <returns></returns>
        public int UpdateVesselVoyageDestinationLocation(int vesselVoyageID, int destinationLocationID)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                // Passes the voyage and destination straight to the procedure; the load lookup, if
                // any, happens before this call, not inside it.
                int Result = context.spVesselVoyageUpdateDestinationIDByVesselVoyageID(vesselVoyageID, destinationLocationID).FirstOrDefault().Value;
                return Result;
            }
        }

        /// <summary>
        /// Returns true when the duplicate-check procedure yields at least one row for this voyage
        /// and booking number; the procedure alone decides what counts as a duplicate.
        /// </summary>
        public bool FindBookingNumberDuplicates(int vesselVoyageID, string bookingNumber)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                List<Entity.spVesselVoyageBookingNumberDuplicateCheckSelectByVesselVoyageIDByBookingNumber_Result> Result = context.spVesselVoyageBookingNumberDuplicateCheckSelectByVesselVoyageIDByBookingNumber(vesselVoyageID, bookingNumber).ToList();
                if (Result.Count() > 0) return (true);
                return (false);
            }
        }

        /// <summary>
        /// To get vessel Voyage Detail
        /// </summary>
        /// <param name="vesselVoyageID"></param>
        /// <returns></returns>
        public Entity.spVesselVoyageSelectByVesselVoyageID_Result SelectVesselVoyageByID(int vesselVoyageID)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                // Returns the raw entity row, or null when none matches; FirstOrDefault runs the
                // query before the using block disposes the context.
                return context.spVesselVoyageSelectByVesselVoyageID(vesselVoyageID).FirstOrDefault();
            }
        }

        public int CloseBooking (int VesselVoyageID, int UserId)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                // The user ID goes to the close procedure with the voyage, and the first returned
                // value is unwrapped like the other scalar calls.
                int Result = context.spVesselVoyageClose(VesselVoyageID, UserId).FirstOrDefault().Value;
                return (Result);
            }
        }

        /// <summary>
        /// validate location if lot is closed
        /// </summary>
        /// <param name="vesselVoyageID"></param>
        /// <param name="vesselOriginID"></param>
        /// <returns></returns>
        public bool ValidateBooking(int vesselVoyageID,int vesselOriginID)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                // Fetches every VIN due to be closed on this voyage; an empty list passes
                // validation at once.
                List<Entity.spVesselVoyageSelectVinsToBeClosed_Result> Result = context.spVesselVoyageSelectVinsToBeClosed(vesselVoyageID).ToList();

                foreach (Entity.spVesselVoyageSelectVinsToBeClosed_Result items in Result)
                {
                    // A VIN with no current location counts as a mismatch, the same as one at any
                    // location other than vesselOriginID.
                    if(items.fdCurrentLocationID == null || items.fdCurrentLocationID != vesselOriginID)
                    {
                        // The first bad VIN aborts the loop with a ValidationException naming it,
                        // so later VINs are not checked.
                        throw new ValidationException(string.Format("Current location for VIN {0} does not matches with Vessel Origin.",items.fdWholeVIN));
                    }
                }
            }

            // Reached only when every VIN matched or there were none, so the method never returns
            // false.
            return true;
        }

        public static int UpdateTransitEDIDateSent (int vesselVoyageID)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                // Takes only the voyage ID; no date value is passed from here.
                int Result = context.dbo_spVesselVoyageUpdateTransitEDIDateSent(vesselVoyageID).FirstOrDefault().Value;
                return (Result);
            }
        }

        public static int UpdateCustomsEDIDateSent(int vesselVoyageID)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                // Works like UpdateTransitEDIDateSent but calls the customs procedure.
                int Result = context.dbo_spVesselVoyageUpdateCustomsEDIDateSent(vesselVoyageID).FirstOrDefault().Value;
                return (Result);
            }
        }

        public int InsertFromWeb (int vesselID, string voyage, int locationID, DateTime? scheduledDepartureDate, string bookingNumber, int destinationLocationID)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                // Unlike Insert, this takes a booking number and no arrival date, and goes through
                // the web insert procedure.
                int Result = context.spVesselVoyageWebInsert(vesselID, voyage, locationID, scheduledDepartureDate, bookingNumber, destinationLocationID).FirstOrDefault().Value;
                return (Result);
            }
        }
    }  
}

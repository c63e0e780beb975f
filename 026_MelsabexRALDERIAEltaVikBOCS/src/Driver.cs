/*
 * Wraps driver registration and supervisor links in calls to stored procedures. The id constructor
 * loads one driver's details. The static methods list the active drivers for a location and
 * register new ones. The instance methods update, disable and link this driver, keyed by ID or, on
 * the supervisor side, by UserID. Every method opens its own RALDERIAEntities context and disposes
 * it on return, and failures that the procedures report through return values are turned into
 * ValidationException.
 */
using System.Collections.Generic;
using System.Linq;
using Melsabex.Library;
using System;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class Driver
    {
        /// <summary>
        /// The public setter lets a caller built with the parameterless constructor set the key
        /// that Update, Disable, AddSupervisor and FetchDriverSupervisors send to the procedures.
        /// </summary>
        public int? ID { get; set; }
        public string FirstName { get; private set; }
        public string LastName { get; private set; }
        public bool? IsSupervisor { get; private set; }
        /// <summary>
        /// The supervisor-link procedures key a supervisor by this account ID rather than by ID,
        /// and both AddSubordinate and FetchDriverSubordinates pass it.
        /// </summary>
        public int? UserID { get; private set; }
        public bool Active { get; private set; }
        public string DriverCode { get; private set; }

        public Driver()
        {
        }

        public Driver(int id)
        {
            //Retrieves driver data that is stored within EltaVik (FirstName, LastName, IsSupervisor, UserID, Active)
            this.ID = id;
            using (RALDERIAEntities context = new RALDERIAEntities())
            {

                // FirstOrDefault runs the procedure before the context is disposed. When no row
                // matches, ID stays set while the other properties keep their defaults: null, or
                // false for Active.
                spDriverFetchByID_Result driver = (from d in context.spDriverFetchByID(id) select d).FirstOrDefault();

                if (driver != null)
                {
                    this.FirstName = driver.fdFirstName;
                    this.LastName = driver.fdLastName;
                    this.IsSupervisor = driver.fdIsSupervisor;
                    this.UserID = driver.fdUserID;
                    this.Active = driver.fdActive;
                    this.DriverCode = driver.fdDriverCode;
                }
            }
        }

        public static List<spDriverRegistrationFetchActiveByLocationID_Result> FetchAllActiveByLocationID(int locationID)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                // ToList materializes the rows inside the using block, because a deferred query
                // would run against a context that has already been disposed.
                return (from d in context.spDriverRegistrationFetchActiveByLocationID(locationID) select d).ToList();
            }
        }

        public static int Insert(int locationID, String driverCode, bool isSupervisor, int userID, string firstName, string lastName)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                //Insert will give an error if the userID submitted is already assigned to a driver. 
                spDriverRegistrationInsert_Result insert_Result = (from d in context.spDriverRegistrationInsert(driverCode, firstName, lastName, isSupervisor, locationID, userID) select d).FirstOrDefault();

                // The procedure reports a rejected insert through fdError rather than through a
                // database exception, and any non-null text becomes the ValidationException
                // message.
                if (insert_Result.fdError != null)
                {
                    throw new ValidationException(insert_Result.fdError);
                }
                return insert_Result.fdDriverID;
            }
        }

        public int? Update(bool isSupervisor, int userID, string firstName, string lastName, bool active, DateTime? endEffectiveDate, int? endEffectivedUserID)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                int? id = (from d in context.spDriverRegistrationUpdateByID(ID, firstName, lastName, isSupervisor, active, endEffectiveDate, endEffectivedUserID, userID) select d).FirstOrDefault();
                // Procedure result codes: null means the update did not happen, -2 means the user
                // account is already active for another driver, and any other value is returned to
                // the caller.
                if (!id.HasValue)
                {
                    throw new ValidationException("Update failed. please contact support");
                }
                else if (id == -2)
                {
                    throw new ValidationException("Update failed. MELSABEX User Account already active for another driver");
                }
                return id;
            }
        }

        public void Disable(int userID)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                int? result = (from d in context.spDriverRegistrationDisableByID(ID, userID) select d).FirstOrDefault();

                // Only 0 counts as failure here, so a null result passes without an error.
                if (result == 0)
                {
                    throw new ValidationException("Record was not disabled, please contact support for assistance");
                }
            }
        }

        public void AddSubordinate(int driverID)
        {
            // Only an explicit false blocks the link, so a driver whose IsSupervisor is null is
            // let through.
            if (IsSupervisor == false)
            {
                throw new ValidationException("User must be registered as a supervisor before adding subordinates");
            }
            //Here supervisorID is the UserID of the Driver that is supervising
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                // The cross-reference row pairs the supervisor's UserID with the subordinate's
                // driver ID, and the returned identity is not used.
                decimal? xrefIdentiy = (from d in context.spDriverSupervisorXRefInsert(UserID, driverID) select d).FirstOrDefault();
            }
        }

        // Used to remove a supervisor or subordinate inside the SubordinateMaintenanceForm
        public static void RemoveSupervisorXRefEntry(int xrefID)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                // Deletes by the cross-reference row's own key, so the same call removes a link
                // from either side, and the returned value is not checked.
                int? id = (from d in context.spDriverSupervisorXRefDeleteByID(xrefID) select d).FirstOrDefault();
            }
        }

        public List<spDriverSupervisorXRefFetchSupervisorsByDriverID_Result> FetchDriverSupervisors()
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                return (from d in context.spDriverSupervisorXRefFetchSupervisorsByDriverID(this.ID) select d).ToList();
            }
        }

        public List<spDriverRegistrationFetchActiveSupervisorsByLocationID_Result> FetchActiveSupervisorsByLocationID(int locationID)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                return (from d in context.spDriverRegistrationFetchActiveSupervisorsByLocationID(locationID) select d).ToList();
            }
        }

        public List<spDriverSupervisorXRefFetchDriversBySupervisorUserID_Result> FetchDriverSubordinates()
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                // Subordinates are looked up by this driver's UserID, matching the supervisor key
                // that AddSubordinate stores.
                return (from d in context.spDriverSupervisorXRefFetchDriversBySupervisorUserID(this.UserID) select d).ToList();
            }
        }

        public void AddSupervisor(int supervisorUserID)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                // Mirror of AddSubordinate: the given supervisor's user ID goes first and this
                // driver's ID second, the same argument order AddSubordinate uses.
                decimal? xrefIdentiy = (from d in context.spDriverSupervisorXRefInsert(supervisorUserID, this.ID) select d).FirstOrDefault();
            }
        }
    }
}

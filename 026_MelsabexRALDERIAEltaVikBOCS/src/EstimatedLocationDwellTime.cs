/*
 * Wraps one estimated dwell-time record for a customer location, with its own RALDERIA and
 * security-manager entity contexts opened in the parameterless constructor. Passing an ID loads
 * the row through a fetch stored procedure and resolves user IDs to display names. Insert and Save
 * check required fields through IsRequired, then call the insert or update procedure. The static
 * fetch builds a list of records left-joined to user lists. Dispose releases the RALDERIA context.
 */
using System;
using System.Collections.Generic;
using System.Data.Objects;
using System.Linq;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.Library;
using Melsabex.SecurityManager.EntityDataModel;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    /// <summary>
    /// Holds one dwell-time record plus its own RALDERIA and security contexts. Construct it without
    /// an ID for a new record, or with an ID to load an existing one.
    /// </summary>
    public class EstimatedLocationDwellTime : IDisposable
    {
        #region Properties Declaration

        /// <summary>
        /// Per-instance contexts: the ID constructor, Insert and Save all run their stored
        /// procedures through these two fields.
        /// </summary>
        protected RALDERIAEntities _ralderia = null;
        protected SecurityManagerEntities _securityManager = null;
        public int? ID { get; set; }
        public int? CustomerID { get; set; }
        public int? LocationID { get; set; }
        public int? ManufacturerModelID { get; set; }
        public decimal? DaysEstimatedDwell { get; set; }
        /// <summary>
        /// Non-nullable, so when it is passed to IsRequired&lt;int?&gt; it always has a value; only
        /// 0 fails validation.
        /// </summary>
        public int DwellTypeID { get; set; }
        public string DwellType { get; set; }
        public DateTime? CreateDate { get; set; }
        public int? CreatedUserID { get; set; }
        public string CreatedByUserName { get; set; }
        public DateTime? EndEffectiveDate { get; set; }
        public int? DisabledUserID { get; set; }
        public string DisabledUserName { get; set; }
        public DateTime? ModifyDate { get; set; }
        public int? LastModifiedUserID { get; set; }
        public string LastModifiedUserName { get; set; }
        public string Comment { get; set; }

        #endregion // Properties Declaration

        #region Constructor / Finalizer / Dispose
        /// <summary>
        /// Fot a new Object, call with out ID parameter
        /// </summary>
        public EstimatedLocationDwellTime()
        {
            // The fields start null, so every instance, including each one the static fetch
            // builds, opens a new pair of contexts here.
            if (_ralderia == null)
            {
                _ralderia = new RALDERIAEntities();
            }
            if (_securityManager == null)
            {
                _securityManager = new SecurityManagerEntities();
            }
        }

        /// <summary>
        /// For an existing Object, call with the objects ID
        /// </summary>
        /// <param name="id"></param>
        public EstimatedLocationDwellTime(int? id)
            : this()
        {
            // ID is set before the fetch because the procedure is called with it. The row's own ID
            // then overwrites it.
            ID = id;
            // The ID must match a row. With no row, FirstOrDefault yields null and reading its
            // fields throws a NullReferenceException.
            var result = _ralderia.spEstimatedLocationDwellTimesFetchByID(ID).FirstOrDefault();
            ID = result.fdEstimatedLocationDwellTimeID;
            Comment = result.fdComment;
            CreateDate = result.fdCreateDate;
            CreatedUserID = result.fdUserID;
            // Null and 0 both mean no user, so the lookup is skipped and the name stays null. A
            // found user becomes "Last, First(login)", with no space before the parenthesis.
            if ((CreatedUserID != null) && (CreatedUserID != 0))
            {
                var user = _securityManager.spUserGetByID(CreatedUserID).FirstOrDefault();
                if (user != null)
                    CreatedByUserName = user.LastName + ", " + user.FirstName + "(" + user.UserName + ")";
            }
            CustomerID = result.fdCustomerID;
            DaysEstimatedDwell = result.fdDaysEstimatedDwell;
            DisabledUserID = result.fdEndEffectiveDateUserID;
            // Same lookup and name format as for the creator, here for the user recorded against
            // the end-effective date.
            if ((DisabledUserID != null) && (DisabledUserID != 0))
            {
                var user = _securityManager.spUserGetByID(DisabledUserID).FirstOrDefault();
                if (user != null)
                    DisabledUserName = user.LastName + ", " + user.FirstName + "(" + user.UserName + ")";
            }
            EndEffectiveDate = result.fdEndEffectiveDate;
            LastModifiedUserID = result.fdModifiedLastByUserID;
            // Same lookup and name format again, for the last modifier.
            if ((LastModifiedUserID != null) && (LastModifiedUserID != 0))
            {
                var user = _securityManager.spUserGetByID(LastModifiedUserID).FirstOrDefault();
                if (user != null)
                    LastModifiedUserName = user.LastName + ", " + user.FirstName + "(" + user.UserName + ")";
            }
            LocationID = result.fdLocationID;
            ManufacturerModelID = result.fdManufacturerModelID;
            ModifyDate = result.fdModifyDate;
        }
        #endregion // Constructor / Finalizer / Dispose

        #region Method Declaration

        /// <summary>
        /// Returns the new ID from the procedure's first result and keeps it on the object. A
        /// second Insert on the same object then fails in ValidateInsert.
        /// </summary>
        public int? Insert()
        {
            this.ValidateInsert();

            ID = (int?)_ralderia.spEstimatedLocationDwellTimeInsert(CustomerID, LocationID, ManufacturerModelID, DaysEstimatedDwell, DwellTypeID, CreatedUserID, EndEffectiveDate, DisabledUserID, ModifyDate, LastModifiedUserID, Comment).FirstOrDefault();

            return ID;
        }

        /// <summary>
        /// Required fields are checked before the ID test, so a missing field is reported even on
        /// an object that already has an ID.
        /// </summary>
        private void ValidateInsert()
        {
            this.IsRequired(this.CustomerID, "CustomerID", "Insert");
            this.IsRequired(this.LocationID, "LocationID", "Insert");
            this.IsRequired(this.DaysEstimatedDwell, "DaysEstimatedDwell", "Insert");
            this.IsRequired<int?>(this.DwellTypeID, "DwellTypeID", "Insert");
            this.IsRequired(this.CreatedUserID, "CreatedUserID", "Insert");
            if (this.ID != null)
            {
                throw new ValidationException("Object already exists, only call insert on new objects (where ID is null )");
            }
        }

        /// <summary>
        /// ValidateUpdate also stamps ModifyDate with the local time, so the stamp, not any earlier
        /// value, reaches the update procedure. CreatedUserID and CreateDate are not sent.
        /// </summary>
        public int? Save()
        {
            this.ValidateUpdate();

            return _ralderia.spEstimatedLocationDwellTimeUpdateByID(ID, CustomerID, LocationID, ManufacturerModelID, DaysEstimatedDwell, DwellTypeID, EndEffectiveDate, DisabledUserID, ModifyDate, LastModifiedUserID, Comment).FirstOrDefault();
        }

        private void ValidateUpdate()
        {
            // ID and LastModifiedUserID are required here, while Insert requires CreatedUserID and
            // a null ID.
            this.IsRequired(this.ID, "ID", "Update");
            this.IsRequired(this.CustomerID, "CustomerID", "Update");
            this.IsRequired(this.LocationID, "LocationID", "Update");
            this.IsRequired(this.DaysEstimatedDwell, "DaysEstimatedDwell", "Update");
            this.IsRequired<int?>(this.DwellTypeID, "DwellTypeID", "Update");
            this.IsRequired(this.LastModifiedUserID, "LastModifiedUserID", "Update");
            this.ModifyDate = DateTime.Now;
        }

        /// <summary>
        /// Throws ValidationException for null, for a string that is empty after trimming, and for
        /// an int? or decimal? equal to 0. For example, DaysEstimatedDwell 0m throws, but 0.5m and
        /// -1m pass. For a non-nullable value type T, the null test never fires.
        /// </summary>
        public void IsRequired<T>(T variableToCheck, string variableName, string action)
        {
            //Check if nullable variable
            if (variableToCheck == null)
            {
                throw new ValidationException(variableName + " must be set before EstimatedLocationDwellTime " + action + " ");
            }

            Type typeToCheck = typeof(T);
            if (typeToCheck == typeof(string))
            {
                // Remove any whitespace from the variable
                if (((variableToCheck as string).Trim()).Equals(""))
                {
                    throw new ValidationException(variableName + " must be set before EstimatedLocationDwellTime " + action + " ");
                }
            }

            // The type tests compare against the declared generic argument, so an int passed as
            // plain int skips this zero check.
            if (typeToCheck == typeof(Nullable<Int32>))
            {
                if ((((variableToCheck as Nullable<Int32>).GetValueOrDefault() == 0) && ((variableToCheck as Nullable<Int32>).HasValue)))
                {
                    throw new ValidationException(variableName + " must be set before EstimatedLocationDwellTime " + action + " ");
                }
            }

            if (typeToCheck == typeof(Nullable<Decimal>))
            {
                if ((((variableToCheck as Nullable<Decimal>).GetValueOrDefault() == 0) && ((variableToCheck as Nullable<Decimal>).HasValue)))
                {
                    throw new ValidationException(variableName + " must be set before EstimatedLocationDwellTime " + action + " ");
                }
            }
        }

        /// <summary>
        /// Opens its own short-lived contexts instead of using an instance's. Each returned object
        /// still opens its own pair through the parameterless constructor.
        /// </summary>
        public static List<EstimatedLocationDwellTime> FetchAllByCustomerAndLocation(int customerID, int locationID)
        {
            using (var context = new RALDERIAEntities())
            using (var securityContext = new SecurityManagerEntities())
            {
                var Results = context.spEstimatedLocationDwellTimesFetchByCustomerIDLocationID(customerID, locationID);
                // Three user lists are fetched so that each left join below has its own source:
                // created, last modified and end-effective user.
                var createdUsers = securityContext.GetAllUsers(false);
                var modifiedUsers = securityContext.GetAllUsers(false);
                var disabledUsers = securityContext.GetAllUsers(false);

                // Each GroupJoin followed by SelectMany with DefaultIfEmpty is a left outer join,
                // so a record with no matching user still appears, with an empty name. Each join
                // wraps the previous result in a property named a. That puts the record at
                // a.a.a.a.a.edt, the creator at a.a.a.a.usrCreated and the modifier at
                // a.a.userModified. Names here come from the user's Name field, not the "Last,
                // First(login)" format the ID constructor builds.
                var resultObjects = Results.GroupJoin(
                    createdUsers,
                    edt => edt.fdUserID,
                    usr => usr.UserId,
                    (edt, created) => new { edt, created }
                ).SelectMany(a => a.created.DefaultIfEmpty(), (a, usrCreated) => new { a, usrCreated }
                ).GroupJoin(
                    modifiedUsers,
                    a => a.a.edt.fdModifiedLastByUserID,
                    mod => (int?)mod.UserId,
                    (a, modified) => new { a, modified }
                ).SelectMany(a => a.modified.DefaultIfEmpty(), (a, userModified) => new { a, userModified }
                ).GroupJoin(
                    disabledUsers,
                    a => a.a.a.a.edt.fdEndEffectiveDateUserID,
                    dis => (int?)dis.UserId,
                    (a, disabled) => new { a, disabled }
                ).SelectMany(a => a.disabled.DefaultIfEmpty(), (a, userDisabled) => new EstimatedLocationDwellTime()
                {
                    ID = a.a.a.a.a.edt.fdEstimatedLocationDwellTimeID,
                    Comment = a.a.a.a.a.edt.fdComment,
                    CreateDate = a.a.a.a.a.edt.fdCreateDate,
                    CreatedByUserName = (a.a.a.a.usrCreated == null) ? "" : a.a.a.a.usrCreated.Name,
                    CreatedUserID = a.a.a.a.a.edt.fdUserID,
                    CustomerID = a.a.a.a.a.edt.fdCustomerID,
                    DaysEstimatedDwell = a.a.a.a.a.edt.fdDaysEstimatedDwell,
                    DisabledUserID = a.a.a.a.a.edt.fdEndEffectiveDateUserID,
                    DisabledUserName = (userDisabled == null) ? "" : userDisabled.Name,
                    EndEffectiveDate = a.a.a.a.a.edt.fdEndEffectiveDate,
                    LastModifiedUserID = a.a.a.a.a.edt.fdModifiedLastByUserID,
                    LastModifiedUserName = (a.a.userModified == null) ? "" : a.a.userModified.Name,
                    LocationID = a.a.a.a.a.edt.fdLocationID,
                    ManufacturerModelID = a.a.a.a.a.edt.fdManufacturerModelID,
                    ModifyDate = a.a.a.a.a.edt.fdModifyDate
                });
                // ToList runs the joins while both contexts are still open. Returning the lazy
                // query would enumerate it after the using blocks dispose them.
                return resultObjects.ToList();
            }
        }

        #endregion // Method Declaration

        #region Dispose

        /// <summary>
        /// Guards Dispose(bool) so the RALDERIA context is released at most once.
        /// </summary>
        private bool disposed = false;
        
        public void Dispose()
        {
            // Calls the protected virtual method
            Dispose(true);
            // This object will be cleaned up by the Dispose method.
            // Therefore, you should call GC.SupressFinalize to
            // take this object off the finalization queue
            // and prevent finalization code for this object
            // from executing a second time.
            GC.SuppressFinalize(this);
        }

        /// <summary>
        /// The RALDERIA context is disposed whether or not disposing is true. Any exception is
        /// swallowed before disposed is set, so a later call tries again.
        /// </summary>
        protected virtual void Dispose(bool disposing)
        {
            if (!this.disposed)
            {
                try
                {
                    if (disposing)
                    {
                        // Release managed resources
                    }
                    _ralderia.Dispose();
                    disposed = true;
                }
                catch (Exception)
                {
                }
            }
        }

        #endregion // Dispose
    }
}

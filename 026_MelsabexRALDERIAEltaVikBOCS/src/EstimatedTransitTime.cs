/*
 * Maps one estimated-transit-time record between stored procedures on the RALDERIA entity context
 * and a flat object with nullable fields, and turns user ids into display names through the
 * SecurityManager context. You fill a new object through its setters and write it with Insert,
 * which sets ID from the procedure's first result. An object loaded by id is changed and written
 * with Save, which stamps DateModified. Both writes first run a validation method built on the
 * generic IsRequired check, which throws ValidationException for null, blank or zero values.
 * FetchAllByCustomerList builds a list in one query with its own contexts, while each instance
 * holds two contexts that Dispose releases.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using VEntity = Melsabex.RALDERIA.EltaVik.Entity;
using VE = Melsabex.RALDERIA.EltaVik.EntityDataModel;
using VEDI = Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel;
using SM = Melsabex.SecurityManager.BO;
using SME = Melsabex.SecurityManager.EntityDataModel;
using SMV = Melsabex.SecurityManager.Entity;
using Melsabex.Library;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    /// <summary>
    /// Each instance owns one RALDERIA context and one SecurityManager context, created in the
    /// parameterless constructor and released by Dispose, so instances belong in a using block or
    /// need an explicit Dispose call.
    /// </summary>
    public class EstimatedTransitTime : IDisposable
    {
        /// <summary>
        /// Context for the transit-time stored procedures; the id constructor, Insert and Save use
        /// it, and Dispose releases it without a null check.
        /// </summary>
        protected VE.RALDERIAEntities _ralderia;
        /// <summary>
        /// Context for user lookups; the id constructor calls it up to three times, once each for
        /// the creator, modifier and disabler names.
        /// </summary>
        protected SME.SecurityManagerEntities _securityManager;


        public int? ID { get; set; }
        public int? CustomerID { get; set; }
        public String CustomerName { get; set; }
        public int? TransportationModeID { get; set; }
        public int? OriginLocationID { get; set; }
        public int? DestinationLocationID { get; set; }
        public String BorderCrossingLocationString { get; set; }
        public decimal? DaysFromOriginToBorder { get; set; }
        public decimal? DaysFromBorderToDestination { get; set; }
        public DateTime? CreateDate { get; set; }
        public int? CreatedByUserID { get; set; }
        public String CreatedByUserName { get; set; }
        /// <summary>
        /// Stored and read as its own column; none of the code here adds the two leg values to get
        /// it.
        /// </summary>
        public decimal? TotalDaysTransit { get; set; }
        public DateTime? EndEffectiveDate { get; set; }
        public int? DisabledUserID { get; set; }
        public String DisabledUserName { get; set; }
        public DateTime? DateModified { get; set; }
        public String ModifiedUserName { get; set; }
        public int? ModifiedUserID { get; set; }
        public String Comment { get; set; }
        public String OriginLocationName { get; set; }
        public String DestinationLocationName { get; set; }

        /// <summary>
        /// Both fields are always null at this point on a new instance, so every construction opens
        /// two new contexts. That includes the id constructor and each object that
        /// FetchAllByCustomerList creates through its object initializer.
        /// </summary>
        public EstimatedTransitTime()
        {
            if (_ralderia == null)
            {
                _ralderia = new VE.RALDERIAEntities();
            }
            if (_securityManager == null)
            {
                _securityManager = new SME.SecurityManagerEntities();
            }

        }

        /// <summary>
        /// Loads one record through spEstimatedTransitTimeFetchByID, takes the first row and copies
        /// its columns into the properties. It then fills the three user-name properties with one
        /// user lookup each. ID comes from the fdBorderCrossingTransitTimeID column.
        /// </summary>
        public EstimatedTransitTime(int id)
            : this()
        {
            VEntity.spEstimatedTransitTimeFetchByID_Result estimatedTransitTime = _ralderia.spEstimatedTransitTimeFetchByID(id).FirstOrDefault();
            this.ID = estimatedTransitTime.fdBorderCrossingTransitTimeID;
            this.BorderCrossingLocationString = estimatedTransitTime.fdBorderCrossingLocation;
            this.Comment = estimatedTransitTime.fdComment;
            this.CreateDate = estimatedTransitTime.fdCreateDate;
            this.CreatedByUserID = estimatedTransitTime.fdUserID;
            // A null or zero user id, or one with no user, leaves the name null. For LastName "L",
            // FirstName "F" and UserName "U", the name is "L, F(U)".
            if (this.CreatedByUserID != null && this.CreatedByUserID != 0)
            {
                SMV.spUserGetByID_Result user = _securityManager.spUserGetByID(this.CreatedByUserID).FirstOrDefault();
                if (user != null)
                {
                    this.CreatedByUserName = user.LastName + ", " + user.FirstName + "(" + user.UserName + ")";
                }
            }
            this.CustomerID = estimatedTransitTime.fdCustomerID;
            this.EndEffectiveDate = estimatedTransitTime.fdEndEffectiveDate;
            this.DateModified = estimatedTransitTime.fdModifyDate;
            this.DaysFromBorderToDestination = estimatedTransitTime.fdDaysFromBorderToDestination;
            this.DaysFromOriginToBorder = estimatedTransitTime.fdDaysFromOriginToBorder;
            this.DestinationLocationID = estimatedTransitTime.fdDestinationID;

            // The disabling user is read from the end-effective-date user column, which pairs it
            // with EndEffectiveDate; its name follows the same rule as the creator's.
            this.DisabledUserID = estimatedTransitTime.fdEndEffectiveDateUserID;
            if (this.DisabledUserID != null && this.DisabledUserID != 0)
            {
                SMV.spUserGetByID_Result user = _securityManager.spUserGetByID(this.DisabledUserID).FirstOrDefault();
                if (user != null)
                {
                    this.DisabledUserName = user.LastName + ", " + user.FirstName + "(" + user.UserName + ")";
                }
            }
            // The last modifying user's name is built the same way, and stays null for a null or
            // zero id or an unknown user.
            this.ModifiedUserID = estimatedTransitTime.fdModifiedLastByUserID;
            if (this.ModifiedUserID != null && this.ModifiedUserID != 0)
            {
                SMV.spUserGetByID_Result user = _securityManager.spUserGetByID(this.ModifiedUserID).FirstOrDefault();
                if (user != null)
                {
                    this.ModifiedUserName = user.LastName + ", " + user.FirstName + "(" + user.UserName + ")";
                }
            }
            this.OriginLocationID = estimatedTransitTime.fdOriginID;
            // The total comes from fdDaysEstimatedTransit, not from the two leg columns above.
            this.TotalDaysTransit = estimatedTransitTime.fdDaysEstimatedTransit;
            this.TransportationModeID = estimatedTransitTime.fdTransportationModeID;
            this.CustomerName = estimatedTransitTime.fdCustomerName;
            this.OriginLocationName = estimatedTransitTime.fdOriginLocationName;
            this.DestinationLocationName = estimatedTransitTime.fdDestinationLocationName;


        }


        /// <summary>
        /// Validates, then passes every field except ID, CreateDate and the name properties to the
        /// insert procedure, and stores its first returned value, cast to int?, as ID. If the
        /// procedure returns no row, ID becomes null. Once ID is non-null, a second Insert on the
        /// same object throws in ValidateInsert.
        /// </summary>
        public int? Insert()
        {
            this.ValidateInsert();

            this.ID = (int?)_ralderia.spEstimatedTransitTimeInsert(
                    this.CustomerID,
                    this.TransportationModeID,
                    this.OriginLocationID,
                    this.DestinationLocationID,
                    this.BorderCrossingLocationString,
                    this.DaysFromOriginToBorder,
                    this.DaysFromBorderToDestination,
                    this.TotalDaysTransit,
                    this.CreatedByUserID,
                    this.EndEffectiveDate,
                    this.DisabledUserID,
                    this.DateModified,
                    this.ModifiedUserID, this.Comment).FirstOrDefault();
            return this.ID;
        }


        /// <summary>
        /// Requires customer, mode, origin and destination to be non-null and non-zero, and ID to
        /// be null, so it rejects objects loaded by id. Example: with CustomerID 0 it throws
        /// "CustomerID must be set before EstimatedTransitTime Insert ". The required fields are
        /// checked before ID, so their errors come first.
        /// </summary>
        public void ValidateInsert()
        {
            IsRequired(this.CustomerID, "CustomerID", "Insert");
            IsRequired(this.TransportationModeID, "TransportationModeID", "Insert");
            IsRequired(this.OriginLocationID, "OriginLocationID", "Insert");
            IsRequired(this.DestinationLocationID, "DestinationLocationID", "Insert");
            if (this.ID != null)
            {
                throw new ValidationException("Object already exists, only call insert on new objects (where ID is null )");
            }
        }


        /// <summary>
        /// Throws ValidationException when the value is null, when T is String and the trimmed text
        /// is empty, when T is int? and the value is 0, or when T is decimal? and the value is 0.
        /// Any other type passes once it is non-null. The checks test the static type T, so a plain
        /// int or decimal argument is never null and never checked for zero.
        /// </summary>
        public void IsRequired<T>(T variableToCheck, String variableName, String action)
        {
            // For a nullable T such as int?, this comparison is true when the value is empty.
            if (variableToCheck == null)
            {
                throw new ValidationException(variableName + " must be set before EstimatedTransitTime " + action + " ");
            }
            Type type = typeof(T);
            if (type == typeof(String))
            {
                // A whitespace-only string such as "   " trims to "" and is rejected like an empty
                // one.
                if ((variableToCheck as String).Trim().Equals(""))
                {
                    throw new ValidationException(variableName + " must be set before EstimatedTransitTime " + action + " ");
                }
            }
            if (type == typeof(int?))
            {
                // The as-cast recovers the int? from T; only exactly 0 throws, so negative ids
                // pass.
                if ((variableToCheck as int?) == 0)
                {
                    throw new ValidationException(variableName + " must be set before EstimatedTransitTime " + action + " ");
                }
            }
            if (type == typeof(decimal?))
            {
                if ((variableToCheck as decimal?) == 0)
                {
                    throw new ValidationException(variableName + " must be set before EstimatedTransitTime " + action + " ");
                }
            }
        }




        /// <summary>
        /// Validates, stamps DateModified with the current local time, then updates the row keyed
        /// by ID with the object's fields. Nothing is reloaded afterwards, so properties the
        /// procedure might change are not refreshed on this object.
        /// </summary>
        public void Save()
        {
            this.ValidateUpdate();
            // Set only after validation succeeds, so a failed Save leaves DateModified unchanged;
            // the new time is sent to the procedure in this same call.
            this.DateModified = DateTime.Now;
            this._ralderia.spEstimatedTransitTimeUpdateByID(
                this.ID,
                this.CustomerID,
                this.TransportationModeID,
                this.OriginLocationID,
                this.DestinationLocationID,
                this.BorderCrossingLocationString,
                this.DaysFromOriginToBorder,
                this.DaysFromBorderToDestination,
                this.TotalDaysTransit,
                this.ModifiedUserID,
                this.EndEffectiveDate,
                this.DisabledUserID,
                this.DateModified,
                this.ModifiedUserID, this.Comment);
        }


        /// <summary>
        /// Unlike ValidateInsert, requires ID and ModifiedUserID to be set and non-zero, so only an
        /// object with an id and a modifying user can be saved. Example: a new object with ID null
        /// throws "ID must be set before EstimatedTransitTime Save ".
        /// </summary>
        public void ValidateUpdate()
        {
            IsRequired(this.ID, "ID", "Save");
            IsRequired(this.ModifiedUserID, "ModifiedUserID", "Save");
            IsRequired(this.CustomerID, "CustomerID", "Save");
            IsRequired(this.TransportationModeID, "TransportationModeID", "Save");
            IsRequired(this.OriginLocationID, "OriginLocationID", "Save");
            IsRequired(this.DestinationLocationID, "DestinationLocationID", "Save");
        }

        /// <summary>
        /// Runs spEstimatedTransitTimeFetchAllByCustomerList with customerIDList passed through
        /// unchanged, using two contexts that are disposed before the method returns. Each of the
        /// three user columns is left-joined to the full user list from GetAllUsers(false). A
        /// record therefore stays in the list when its user id is null or unknown, and that name
        /// becomes "". Names here come from the user's Name field, not the "Last, First(User)" form
        /// the id constructor builds.
        /// </summary>
        public static List<EstimatedTransitTime> FetchAllByCustomerList(String customerIDList)
        {
            List<EstimatedTransitTime> liEstimatedTransitTime = new List<EstimatedTransitTime>();
            using (VE.RALDERIAEntities _ralderia = new VE.RALDERIAEntities())
            {
                using (SME.SecurityManagerEntities _securityManager = new SME.SecurityManagerEntities())
                {
                    var result = _ralderia.spEstimatedTransitTimeFetchAllByCustomerList(customerIDList);
                    var createdUsers = _securityManager.GetAllUsers(false);
                    var modifiedUsers = _securityManager.GetAllUsers(false);
                    var disabledUsers = _securityManager.GetAllUsers(false);


                    // Each join ... into ... from DefaultIfEmpty step is a LINQ left outer join,
                    // and the casts to int? give both keys the type of the nullable id column.
                    // ToList runs the query here, while both contexts in the using blocks are
                    // still open.
                    liEstimatedTransitTime = (from   res in result
                                              join   created in createdUsers
                                              on     res.fdUserID equals (int?)created.UserId into gCreated
                                                     from   usrCreated in gCreated.DefaultIfEmpty()
                                              join   mod in modifiedUsers
                                              on     res.fdModifiedLastByUserID equals (int?)mod.UserId into gMod
                                                     from   userModified in gMod.DefaultIfEmpty()
                                              join   dis in disabledUsers
                                              on     res.fdEndEffectiveDateUserID equals (int?)dis.UserId into gDis
                                                     from   userDisabled in gDis.DefaultIfEmpty()

                                              select new EstimatedTransitTime
                                              {
                                                  // Each object built here also runs the parameterless
                                                  // constructor, so it opens its own two contexts,
                                                  // which stay open until that object's Dispose is
                                                  // called.
                                                  ID = res.fdBorderCrossingTransitTimeID,
                                                  BorderCrossingLocationString = res.fdBorderCrossingLocation,
                                                  Comment = res.fdComment,
                                                  CreateDate = res.fdCreateDate,
                                                  CreatedByUserID = res.fdUserID,
                                                  CreatedByUserName = usrCreated == null ? "" : usrCreated.Name,
                                                  CustomerID = res.fdCustomerID,
                                                  EndEffectiveDate = res.fdEndEffectiveDate,
                                                  DateModified = res.fdModifyDate,
                                                  DaysFromBorderToDestination = res.fdDaysFromBorderToDestination,
                                                  DaysFromOriginToBorder = res.fdDaysFromOriginToBorder,
                                                  DestinationLocationID = res.fdDestinationID,
                                                  DisabledUserID = res.fdEndEffectiveDateUserID,
                                                  DisabledUserName = userDisabled == null ? "" : userDisabled.Name,
                                                  ModifiedUserID = res.fdModifiedLastByUserID,
                                                  ModifiedUserName = userModified == null ? "" : userModified.Name,
                                                  OriginLocationID = res.fdOriginID,
                                                  TotalDaysTransit = res.fdDaysEstimatedTransit,
                                                  TransportationModeID = res.fdTransportationModeID,
                                                  CustomerName = res.fdCustomerName,
                                                  OriginLocationName = res.fdOriginLocationName,
                                                  DestinationLocationName = res.fdDestinationLocationName

                                              }).ToList();
                }
            }

            return liEstimatedTransitTime;
        }

        #region Dispose

        /// <summary>
        /// Becomes true only after both contexts have been disposed without an exception, so a
        /// later call does nothing.
        /// </summary>
        private bool disposed = false;

        /// <summary>
        /// Releases both contexts through Dispose(true), then tells the garbage collector not to
        /// finalize this object.
        /// </summary>
        public void Dispose()
        {
            Dispose(true);
            GC.SuppressFinalize(this);
        }

        protected virtual void Dispose(bool disposing)
        {
            // Check to see if Dispose has already been called.
            if (!this.disposed)
            {
                // Any exception while disposing is caught and dropped, and disposed then stays
                // false, so a later Dispose call tries again.
                try
                {
                    if (disposing)
                    {
                    }
                    // The contexts are released for either value of disposing.
                    _ralderia.Dispose();
                    if (_securityManager != null)
                    {
                        _securityManager.Dispose();
                    }
                    disposed = true;
                }
                catch (Exception ex)
                {
                }

            }

        }

        #endregion //Dispose
    }
}

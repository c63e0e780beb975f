/*
 * Holds one area record and moves it between the RALDERIA stored procedures and callers. The int
 * constructor loads a row by ID and resolves creator and disabler names through the security
 * context. Insert and Save write the properties back after ValidateInsert or ValidateUpdate, which
 * throw ValidationException through IsRequired before any database call. The static FetchAll
 * builds a list of objects from one fetch-all call, left-joined against user lists. Each instance
 * keeps the two contexts made by the parameterless constructor for its later Insert and Save
 * calls.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Data;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.BO.CS;
using Melsabex.SecurityManager.EntityDataModel;
using Melsabex.SecurityManager.Entity;
using Melsabex.Library;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class DmgPrevArea
    {
        /// <summary>
        /// Contexts used by this instance's load, Insert and Save; objects built by FetchAll get
        /// their own through the parameterless constructor.
        /// </summary>
        protected RALDERIAEntities _ralderia;
        protected SecurityManagerEntities _securityManager;

        public int? ID{get;set;}
        public string Area{get;set;}
        public string Name{get;set;}
        public string ShortName{get;set;}
        public string Side{get;set;}
        public bool? Active{get;set;}
        public DateTime? CreateDate{get;set;}
        public int? CreatedUserID{get;set;}
        public string CreatedByUserName{get;set;}
        public DateTime? EndEffectiveDate{get;set;}
        public int? DisabledUserID{get;set;}
        public string DisabledUserName{get;set;}

        //Constructor
        public DmgPrevArea()
        {
            if (_ralderia == null)
            {
                _ralderia = new RALDERIAEntities();
            }

            if (_securityManager == null)
            {
                _securityManager = new SecurityManagerEntities();
            }
        } 

        //called when want to load object with data
        public DmgPrevArea(int areaID)
            : this()
        {
            ID = areaID;
            // Copies the fetched row's columns; fdUserID becomes the creator ID and
            // fdEndEffectiveUserID the disabler ID.
            var row = _ralderia.dmgprev_spAreaFetchByID(ID).FirstOrDefault();
            Area = row.fdArea;
            Active = row.fdActive;
            Side = row.fdSide;
            ShortName = row.fdShortName;
            CreateDate = row.fdCreateDate;
            EndEffectiveDate = row.fdEndEffectiveDate;
            DisabledUserID = row.fdEndEffectiveUserID;
            Name = row.fdName;
            CreatedUserID = row.fdUserID;
            // An ID of 0 is treated like null, so no user lookup is made. A found user gives a
            // name shaped as "Last, First(user)", with no space before the parenthesis.
            if (CreatedUserID != null && CreatedUserID != 0)
            {
                var createdByUser = _securityManager.spUserGetByID(CreatedUserID).FirstOrDefault();
                if (createdByUser != null)
                    CreatedByUserName = createdByUser.LastName+", "+createdByUser.FirstName + "(" + createdByUser.UserName + ")";
            }
            // Same lookup as for the creator; DisabledUserName stays null when no ID is set or the
            // user is not found.
            if (DisabledUserID != null && DisabledUserID != 0)
            {
                var userDisabled = _securityManager.spUserGetByID(DisabledUserID).FirstOrDefault();
                if (userDisabled != null)
                    DisabledUserName = userDisabled.LastName + ", " + userDisabled.FirstName + "(" + userDisabled.UserName + ")";
            }
        }

        /// <summary>
        /// Inserts a new item into the table. Any properties not set will be null.
        /// The ID property will be returned upon success.
        /// </summary>
        /// <exception cref="ApplicationException">Reason why add failed</exception>
        /// <returns></returns>
        public int? Insert()
        {
            // Also sets Active to true when it is null, so a new area is active unless the caller
            // says otherwise.
            ValidateInsert();

            // CreateDate is not sent. The order of arguments must match the stored procedure's
            // parameter order.
            var newId = _ralderia.dmgprev_spAreaInsert( 
                                        Area,
                                        Name,
                                        ShortName,
                                        Side,
                                        Active,
                                        EndEffectiveDate,
                                        DisabledUserID,
                                        CreatedUserID).FirstOrDefault();
            // Keeping the returned key means a second Insert on the same object fails
            // ValidateInsert's ID check.
            ID = (int?)newId;
            return ID;
        }

        /// <summary>
        /// Updates an item into the table. Any properties that are set to null will not be set
        /// </summary>
        /// <exception cref="ApplicationException">Reason why update failed</exception>
        /// <returns></returns>
        public int? Save()
        {
            ValidateUpdate();
            // CreatedUserID is not passed, so Save cannot change the creator. The first value
            // returned by the procedure is handed back unchanged.
            return _ralderia.dmgprev_spAreaUpdateByID( 
                                        ID,
                                        Area,
                                        Name,
                                        ShortName,
                                        Side,
                                        Active,
                                        EndEffectiveDate,
                                        DisabledUserID).FirstOrDefault();
  
        }

        public void ValidateInsert()
        {
            // The default is applied before the checks, so Active is never null when the insert
            // runs.
            if (Active == null) Active = true;
            IsRequired(Area,"Area","Insert");
            IsRequired(Name, "Name", "Insert");
            IsRequired(CreatedUserID, "CreatedUserID", "Insert");
            
            // This check runs after the required-field checks, so a missing field is reported
            // before an already-inserted object.
            if (ID != null)
            {
                throw new ValidationException("Object already exists, only call insert on new objects (where ID is null )");
            }
        }

        public void ValidateUpdate()
        {
            IsRequired(ID,"ID","Update");
            IsRequired(Name, "Name", "Update");
            IsRequired(Area, "Area", "Update");
            // Active is bool?, so IsRequired only rejects null here; false passes and switches on
            // the extra checks below.
            IsRequired(Active, "Active", "Update");
            
            //If the object is being disabled these fields are required
            if (Active==false)
            {
                IsRequired(EndEffectiveDate, "EndEffectiveDate", "Update");
                IsRequired(DisabledUserID, "DisabledUserID", "Update");
            }
        }

        [System.Obsolete("Use Save(), this will break")]
        public void DisableArea(int userID, DateTime endEffectiveDate)
        {
            // Sets all three fields that ValidateUpdate requires for a disabled area, then saves.
            Active = false;
            DisabledUserID = userID;
            EndEffectiveDate = endEffectiveDate;
            Save();
        }
        [System.Obsolete("Use Save(), this will break")]
        public void EnableArea()
        {
            Active = true;
            // Clears the disable fields, so Save sends nulls for them along with Active set to
            // true.
            DisabledUserID = null;
            EndEffectiveDate = null;
            Save();
        }

        /// <summary>
        /// Any null value throws. Beyond that, a string that trims to empty throws, and an int? or
        /// decimal? equal to 0 throws. For example, "  " for Name or 0 for CreatedUserID fails.
        /// Other types, such as DateTime? or bool?, only get the null check. T is the declared type
        /// of the argument.
        /// </summary>
        public void IsRequired<T>(T variableToCheck, string variableName, string action)
        {
            if (variableToCheck == null)
            {
                throw new ValidationException(variableName + " must be set before DmgPrevArea " + action + " ");
            }

            Type variableType = typeof(T);
            if (variableType == typeof(string))
            {
                if ((variableToCheck as string).Trim().Equals(""))
                {
                    throw new ValidationException(variableName + " must be set before DmgPrevArea " + action + " ");
                }
            }
            else if (variableType == typeof(int?))
            {
                // For T of int?, a held value of 0 compares equal and throws; a null was already
                // caught above.
                if ((variableToCheck as int?) == 0)
                {
                    throw new ValidationException(variableName + " must be set before DmgPrevArea " + action + " ");
                }
            }

            //added in case variable you're checking is decimal
            else if (variableType == typeof(decimal?))
            {
                if ((variableToCheck as decimal?) == 0)
                {
                    throw new ValidationException(variableName + " must be set before DmgPrevArea " + action + " ");
                }
            }
        }

        public static List<DmgPrevArea> FetchAllActive()
        {
            // Filters after loading every area, so rows with Active null or false are both
            // excluded.
            return FetchAll().Where(area=>area.Active==true).ToList();
        }

        public static List<DmgPrevArea> FetchAll()
        {
            using (var ralderia = new RALDERIAEntities())
            using (var security = new SecurityManagerEntities())
            {
                // Each join below reads its own copy of the user list, fetched with the same
                // argument.
                var result = ralderia.dmgprev_spAreaFetchAll();
                var created = security.GetAllUsers(false);
                var disabled = security.GetAllUsers(false);

                // Both joins are left joins: an area whose creator or disabler has no matching
                // user still appears, with that name set to "". The disabler key is cast to int?
                // so it can match the nullable fdEndEffectiveUserID. Names come from the user's
                // Name field, not the "Last, First(user)" form built by the int constructor.
                // ToList runs the query before the using blocks dispose both contexts.
                return (from edt in result
                        join usrCreated in created
                            on edt.fdUserID equals usrCreated.UserId into ljCreated
                        from usrCreatedList in ljCreated.DefaultIfEmpty()
                        join dis in disabled
                            on edt.fdEndEffectiveUserID equals (int?)dis.UserId into ljDisabled
                        from userDisabled in ljDisabled.DefaultIfEmpty()
                        select new DmgPrevArea
                        {
                            // The key comes from fdAreaID, while the int constructor takes it from
                            // its argument.
                            ID = edt.fdAreaID,
                            Area = edt.fdArea,
                            CreateDate = edt.fdCreateDate,
                            CreatedByUserName = (usrCreatedList == null ? "" : usrCreatedList.Name),
                            CreatedUserID = edt.fdUserID,
                            Active = edt.fdActive,
                            EndEffectiveDate = edt.fdEndEffectiveDate,
                            DisabledUserID = edt.fdEndEffectiveUserID,
                            DisabledUserName = (userDisabled == null ? "" : userDisabled.Name),
                            Name = edt.fdName,
                            Side = edt.fdSide, 
                            ShortName = edt.fdShortName
                        }).ToList();
            }
        }
    }
}

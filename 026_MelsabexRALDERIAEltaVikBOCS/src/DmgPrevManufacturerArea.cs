/*
 * Loads, inserts, updates, disables and lists manufacturer-to-area links through RALDERIA stored
 * procedures, and fills in the display names of the creating and disabling users from the security
 * database. An instance either starts empty and is written with Insert, or is loaded by ID through
 * the int constructor and then changed with Save, Disable or Enable. Each write first runs a
 * validation method that throws when a required key is null or zero. The static fetch joins all
 * links in memory against the user's permitted manufacturers and the user lists.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Data.Objects;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.SecurityManager.EntityDataModel;
using Melsabex.SecurityManager.Entity;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class DmgPrevManufacturerArea
    {
        #region Properties

        /// <summary>
        /// The parameterless constructor gives each instance its own connections to both databases,
        /// and the loading constructor and all instance methods run their procedures through them.
        /// </summary>
        protected RALDERIAEntities _ralderia;
        protected SecurityManagerEntities _securityManager;

        public int? ID { get; set; }
        public int? AreaID { get; set; }
        public int? ManufacturerID { get; set; }
        public DateTime? CreateDate { get; set; }
        public int? CreatedUserID { get; set; }
        public string CreatedByUserName { get; set;}
        /// <summary>
        /// A non-null end date together with DisabledUserID marks the link as disabled; Enable
        /// clears both.
        /// </summary>
        public DateTime? EndEffectiveDate { get; set; }
        public int? DisabledUserID { get; set; }
        public string DisabledUserName { get; set; }

        #endregion

        #region Constructor

        public DmgPrevManufacturerArea()
        {
            if(_ralderia == null)
            {
                _ralderia = new RALDERIAEntities();
            }

            if (_securityManager == null)
            {
                _securityManager = new SecurityManagerEntities();
            }
            
        }

        /// <summary>
        /// Chains to the parameterless constructor first so both contexts exist before the fetch
        /// runs. Users are looked up only for IDs that are set and nonzero, so a zero ID leaves the
        /// name null.
        /// </summary>
        public DmgPrevManufacturerArea(int manufacturerAreaID)
            : this()
        {

            this.ID = manufacturerAreaID;

            dmgprev_spManufacturerAreaFetchByID_Result dmgAreaFetchByIDResult = _ralderia.dmgprev_spManufacturerAreaFetchByID(this.ID).FirstOrDefault();

            this.ManufacturerID = dmgAreaFetchByIDResult.fdManufacturerID;
            this.AreaID = dmgAreaFetchByIDResult.fdAreaID;
            this.CreateDate = dmgAreaFetchByIDResult.fdCreateDate;
            this.CreatedUserID = dmgAreaFetchByIDResult.fdUserID;
            this.EndEffectiveDate = dmgAreaFetchByIDResult.fdEndEffectiveDate;
            this.DisabledUserID = dmgAreaFetchByIDResult.fdEndEffectiveUserID;

            if (this.CreatedUserID != null && this.CreatedUserID != 0)
            {
                spUserGetByID_Result createdUser = _securityManager.spUserGetByID(this.CreatedUserID).FirstOrDefault();
                // Produces names shaped like "Smith, Ann(asmith)"; a user ID with no matching user
                // leaves the name null.
                if (createdUser != null)
                {
                    this.CreatedByUserName = createdUser.LastName + ", " + createdUser.FirstName + "(" + createdUser.UserName + ")";
                }
            }

            if (this.DisabledUserID != null && this.DisabledUserID != 0)
            {
                spUserGetByID_Result disabledUser = _securityManager.spUserGetByID(this.DisabledUserID).FirstOrDefault();
                if (disabledUser != null)
                {
                    this.DisabledUserName = disabledUser.LastName + ", " + disabledUser.FirstName + "(" + disabledUser.UserName + ")";
                }
            }
        }

        #endregion

        #region Method

        public int? Insert()
        {
            this.ValidateInsert();
            // The procedure returns the new key as a decimal, for example 42m, which is cast to 42
            // and stored so that a later Save passes ValidateUpdate.
            decimal? insertedID = _ralderia.dmgprev_spManufacturerAreaInsert(this.ManufacturerID, this.AreaID, this.CreatedUserID, this.EndEffectiveDate, this.DisabledUserID).FirstOrDefault();
            this.ID = insertedID == null ? null : (int?)insertedID;

            return this.ID;
        }

        public int? Save()
        {
            this.ValidateUpdate();
            // CreatedUserID is not passed, so an update can change only the keys, the end date and
            // the disabling user. The first value the procedure returns is handed back.
            return (from a in _ralderia.dmgprev_spManufacturerAreaUpdateByID(this.ID, this.ManufacturerID, this.AreaID, this.EndEffectiveDate, this.DisabledUserID) select a).FirstOrDefault();
        }

        /// <summary>
        /// Save validates ID, so this works only on an object that was loaded or inserted;
        /// otherwise it throws before anything is written.
        /// </summary>
        public void Disable(int userID, DateTime endEffectiveDate)
        {
            this.DisabledUserID = userID;
            this.EndEffectiveDate = endEffectiveDate;

            this.Save();
        }

        public void Enable()
        {
            this.DisabledUserID = null;
            this.EndEffectiveDate = null;

            this.Save();
        }

        public void ValidateInsert()
        {
            this.IsRequired(this.ManufacturerID, "ManufacturerID", "Insert");
            this.IsRequired(this.AreaID, "AreaID", "Insert");
            this.IsRequired(this.CreatedUserID, "CreatedUserID", "Insert");

            // Rejects an object that already has an ID, such as one from the loading constructor,
            // so Insert cannot create a second row from it.
            if (this.ID != null)
            {
                throw new Melsabex.Library.ValidationException("Object already exists, only call insert on new objects (where ID is null )");
            }
        }

        public void ValidateUpdate()
        {
            this.IsRequired(this.ID, "ID", "Update");
            this.IsRequired(this.ManufacturerID, "ManufacturerID", "Update");
            this.IsRequired(this.AreaID, "AreaID", "Update");
        }

        /// <summary>
        /// Callers pass int? properties, so T is int? and the zero check applies; with T as plain
        /// int, a 0 would pass because typeof(T) would not match. For example, AreaID = 0 throws
        /// with a message naming AreaID and Insert.
        /// </summary>
        public void IsRequired<T>(T variableToCheck, string variableName, string action)
        {
            if (variableToCheck == null)
            {
                throw new Melsabex.Library.ValidationException(variableName + " must be set before DmgPrevManufacturerArea() " + action + " ");
            }

            Type typeOfVariableToCheck = typeof(T);

            if ( typeOfVariableToCheck == typeof(string) && (variableToCheck as string).Trim().Equals(""))
            {
                throw new Melsabex.Library.ValidationException(variableName + " must be set before DmgPrevManufacturerArea " + action + " ");
            }


            if (typeOfVariableToCheck == typeof(int?) && (variableToCheck as int?) == 0)
            {
                throw new Melsabex.Library.ValidationException(variableName + " must be set before DmgPrevManufacturerArea " + action + " ");
            }

            if (typeOfVariableToCheck == typeof(decimal?) && (variableToCheck as decimal?) == 0)
            {
                throw new Melsabex.Library.ValidationException(variableName + " must be set before DmgPrevManufacturerArea " + action + " ");
            }
        }

        #endregion

        #region Static Method
        //getall

        public static List<DmgPrevManufacturerArea> FetchAllByUserPermissions(int userID)
        {
            using (RALDERIAEntities _ralderia = new RALDERIAEntities())
            using (SecurityManagerEntities _securityManager = new SecurityManagerEntities())
            {
                // The two user lists come from separate calls because an ObjectResult can be
                // enumerated only once, and each join below reads its own source.
                ObjectResult<dmgprev_spManufacturerAreaFetchAll_Result> dmgManuArea = _ralderia.dmgprev_spManufacturerAreaFetchAll();
                ObjectResult<GetAllUsers_Result> userAll = _securityManager.GetAllUsers(false);
                ObjectResult<GetAllUsers_Result> userDisabledAll = _securityManager.GetAllUsers(false);
                ObjectResult<spManufacturerSelectByCustomerIDUserPrivilege_Result> customerAll = _ralderia.spManufacturerSelectByCustomerIDUserPrivilege(userID, 0);
                
                // The inner join keeps only links whose manufacturer is in the user's privileged
                // list, and repeats a link once for each matching row there. The group joins with
                // DefaultIfEmpty keep links with no matching user and give them an empty name; a
                // null end-effective ID matches nothing because joins skip null keys. ToList runs
                // inside the using blocks, so all rows are read before the contexts are disposed.
                return (from edt in dmgManuArea
                        join cus in customerAll on edt.fdManufacturerID equals cus.fdManufacturerID
                        join usr in userAll on edt.fdUserID equals usr.UserId into created
                        from usrCreated in created.DefaultIfEmpty()
                        join dis in userDisabledAll on edt.fdEndEffectiveUserID equals (int?)dis.UserId into disabled
                        from userDisabled in disabled.DefaultIfEmpty()
                        select new DmgPrevManufacturerArea()
                        {
                            // Each result is built with the parameterless constructor, so each one
                            // also opens its own pair of contexts.
                            ID = edt.fdManufacturerAreaXRefID,
                            ManufacturerID = edt.fdManufacturerID,
                            AreaID = edt.fdAreaID,
                            CreateDate = edt.fdCreateDate,
                            CreatedUserID = edt.fdUserID,
                            EndEffectiveDate = edt.fdEndEffectiveDate,
                            DisabledUserID = edt.fdEndEffectiveUserID,
                            CreatedByUserName = usrCreated == null ? "" : usrCreated.Name,
                            DisabledUserName = userDisabled == null ? "" : userDisabled.Name
                        }).ToList();
            }
            
        }

        #endregion
    }
}

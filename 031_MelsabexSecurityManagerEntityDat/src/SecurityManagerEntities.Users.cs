/*
 * Exposes user, role, group, privilege, history and bookmark stored procedures as methods on the
 * SecurityManagerEntities object context. Each method turns its arguments into named
 * ObjectParameter values and hands them to the inherited ExecuteFunction. Methods with a result
 * type call the generic ExecuteFunction<T> and return its ObjectResult, which is read from a data
 * reader and can be enumerated only once. Void methods call the non-generic overload, and its
 * affected-row count is not returned. A missing argument is sent differently by kind of method: in
 * every void method a missing integer becomes 0 and a missing string becomes a typed null, while
 * in every method with a result type any missing argument becomes a typed null.
 */
#pragma warning disable 1591

using System;
using System.Data.Objects;

namespace Melsabex.SecurityManager.EntityDataModel
{
    #region Contexts
    
    public partial class SecurityManagerEntities : global::System.Data.Objects.ObjectContext
    {
        /// <summary>
        /// Runs spUserDisabledUpdate with a single NumberOfDays argument. A null numberOfDays is
        /// not sent as NULL: the else branch sends 0, so spUserDisabledUpdate(null) and
        /// spUserDisabledUpdate(0) reach the procedure identically. Nothing comes back to the
        /// caller, because the row count from the non-generic ExecuteFunction is not kept.
        /// </summary>
        public void spUserDisabledUpdate(Nullable<int> numberOfDays)
        {
            ObjectParameter numberOfDaysParameter;
            if (numberOfDays.HasValue)
            {
                // Passing the Nullable<int> boxes its underlying int, so an argument of 30 reaches
                // the parameter as the int 30.
                numberOfDaysParameter = new ObjectParameter("NumberOfDays", numberOfDays);
            }
            else
            {
                // The literal 0 fixes the parameter's type as Int32 through its value, so no
                // typeof overload is needed here.
                numberOfDaysParameter = new ObjectParameter("NumberOfDays", 0);
            }
            // The array fills ExecuteFunction's params ObjectParameter[] argument. The methods
            // below that pass parameters inline compile to the same kind of call.
            ObjectParameter[] userParameters = { numberOfDaysParameter };
            ExecuteFunction("spUserDisabledUpdate", userParameters);
        }
        /// <summary>
        /// Returns the e-mail lookup through a caller-supplied ObjectParameter instead of a return
        /// value. The caller must build email with the name and type that the procedure's function
        /// import expects, then read email.Value after this method returns. The method itself never
        /// reads or checks email.
        /// </summary>
        public void spUserEmailGetByLoginName(string loginName, ObjectParameter email)
        {
            ObjectParameter loginNameParameter;
            if (loginName != null)
            {
                loginNameParameter = new ObjectParameter("LoginName", loginName);
            }
            else
            {
                // The typeof(string) constructor creates a parameter with no value that still
                // declares its type, so a null loginName goes out as a typed NULL and not as an
                // empty string.
                loginNameParameter = new ObjectParameter("LoginName", typeof(string));
            }
            // LoginName goes first and the caller's email instance second. Because the same object
            // sits in the array, any output value ExecuteFunction writes into it can be seen by
            // the caller.
            ObjectParameter[] userParameters = { loginNameParameter, email };
            ExecuteFunction("spUserEmailGetByLoginName", userParameters);
        }
        /// <summary>
        /// Takes no arguments and maps each returned row to spUserGetActiveUsers_Result. The
        /// ObjectResult can be enumerated only once, so call ToList if the rows are needed more
        /// than once.
        /// </summary>
        public ObjectResult<Melsabex.SecurityManager.Entity.spUserGetActiveUsers_Result> spUserGetActiveUsers()
        {
            ObjectParameter[] userParameters = {  };
            return ExecuteFunction<Melsabex.SecurityManager.Entity.spUserGetActiveUsers_Result>("spUserGetActiveUsers", userParameters);
        }
        /// <summary>
        /// Executes spUserGetAll with no parameters through the non-generic overload. Whatever rows
        /// the procedure selects are not mapped or exposed by this method.
        /// </summary>
        public void spUserGetAll()
        {
            ObjectParameter[] userParameters = {  };
            ExecuteFunction("spUserGetAll", userParameters);
        }
        /// <summary>
        /// Same shape as spUserGetActiveUsers: no parameters, and each row is mapped to
        /// spUserGetAllListActive_Result.
        /// </summary>
        public ObjectResult<Melsabex.SecurityManager.Entity.spUserGetAllListActive_Result> spUserGetAllListActive()
        {
            ObjectParameter[] userParameters = {  };
            return ExecuteFunction<Melsabex.SecurityManager.Entity.spUserGetAllListActive_Result>("spUserGetAllListActive", userParameters);
        }
        /// <summary>
        /// Sends one UserID and maps each row to spUserGetByID_Result. The method does not check
        /// whether zero, one or several rows arrive. A null ID becomes a typed Int32 NULL rather
        /// than 0, so spUserGetByID(null) sends UserID as NULL, while spUserRoleAdd(null, 3) sends
        /// UserID as 0.
        /// </summary>
        public ObjectResult<Melsabex.SecurityManager.Entity.spUserGetByID_Result> spUserGetByID(Nullable<int> userID)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                // typeof(global::System.Int32) keeps the NULL parameter typed as an integer,
                // matching the Nullable<int> argument.
                userIDParameter = new ObjectParameter("UserID", typeof(global::System.Int32));
            }
    
            return ExecuteFunction<Melsabex.SecurityManager.Entity.spUserGetByID_Result>("spUserGetByID", userIDParameter);
        }
        /// <summary>
        /// Sends four strings in the order LoginName, Password, App, Version. Each one becomes a
        /// typed string NULL on its own when missing, so a call with only loginName set still sends
        /// all four parameters. The method compares nothing itself; it only maps the returned rows
        /// to spUserGetByLogin_Result.
        /// </summary>
        public ObjectResult<Melsabex.SecurityManager.Entity.spUserGetByLogin_Result> spUserGetByLogin(string loginName, string password, string app, string version)
        {
            ObjectParameter loginNameParameter;
            if (loginName != null)
            {
                loginNameParameter = new ObjectParameter("LoginName", loginName);
            }
            else
            {
                loginNameParameter = new ObjectParameter("LoginName", typeof(string));
            }
    
            ObjectParameter passwordParameter;
            if (password != null)
            {
                passwordParameter = new ObjectParameter("Password", password);
            }
            else
            {
                passwordParameter = new ObjectParameter("Password", typeof(string));
            }
    
            ObjectParameter appParameter;
            if (app != null)
            {
                appParameter = new ObjectParameter("App", app);
            }
            else
            {
                appParameter = new ObjectParameter("App", typeof(string));
            }
    
            ObjectParameter versionParameter;
            if (version != null)
            {
                versionParameter = new ObjectParameter("Version", version);
            }
            else
            {
                versionParameter = new ObjectParameter("Version", typeof(string));
            }
    
            return ExecuteFunction<Melsabex.SecurityManager.Entity.spUserGetByLogin_Result>("spUserGetByLogin", loginNameParameter, passwordParameter, appParameter, versionParameter);
        }
        /// <summary>
        /// Single-argument lookup by login name. A null loginName becomes a typed string NULL, and
        /// each row maps to spUserGetByLoginName_Result.
        /// </summary>
        public ObjectResult<Melsabex.SecurityManager.Entity.spUserGetByLoginName_Result> spUserGetByLoginName(string loginName)
        {
            ObjectParameter loginNameParameter;
            if (loginName != null)
            {
                loginNameParameter = new ObjectParameter("LoginName", loginName);
            }
            else
            {
                loginNameParameter = new ObjectParameter("LoginName", typeof(string));
            }
    
            return ExecuteFunction<Melsabex.SecurityManager.Entity.spUserGetByLoginName_Result>("spUserGetByLoginName", loginNameParameter);
        }
        /// <summary>
        /// Returns a sequence of plain strings instead of a complex type.
        /// ExecuteFunction&lt;string&gt; maps each row's single value to a string, so for a given
        /// UserID the caller gets one string per returned row.
        /// </summary>
        public ObjectResult<string> spUserGroupSelect(Nullable<int> userID)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(global::System.Int32));
            }
    
            return ExecuteFunction<string>("spUserGroupSelect", userIDParameter);
        }
        /// <summary>
        /// Either end of the date range may be null, and each end becomes a typed DateTime NULL on
        /// its own. For example, (from, null) sends only DateRangeFrom with a value and DateRangeTo
        /// as NULL. The DateTime values are sent as given, including their time of day, so any
        /// rounding to whole days is up to the caller or the procedure.
        /// </summary>
        public ObjectResult<Melsabex.SecurityManager.Entity.spUserHistorySelectAll_Result> spUserHistorySelectAll(Nullable<global::System.DateTime> dateRangeFrom, Nullable<global::System.DateTime> dateRangeTo)
        {
            ObjectParameter dateRangeFromParameter;
            if (dateRangeFrom.HasValue)
            {
                dateRangeFromParameter = new ObjectParameter("DateRangeFrom", dateRangeFrom);
            }
            else
            {
                dateRangeFromParameter = new ObjectParameter("DateRangeFrom", typeof(global::System.DateTime));
            }
    
            ObjectParameter dateRangeToParameter;
            if (dateRangeTo.HasValue)
            {
                dateRangeToParameter = new ObjectParameter("DateRangeTo", dateRangeTo);
            }
            else
            {
                dateRangeToParameter = new ObjectParameter("DateRangeTo", typeof(global::System.DateTime));
            }
    
            return ExecuteFunction<Melsabex.SecurityManager.Entity.spUserHistorySelectAll_Result>("spUserHistorySelectAll", dateRangeFromParameter, dateRangeToParameter);
        }
        /// <summary>
        /// Uses the same date-range handling as spUserHistorySelectAll plus a leading user ID. The
        /// three parameters go out as UserID, DateRangeFrom, DateRangeTo, and a null in any of them
        /// becomes a typed NULL, not 0.
        /// </summary>
        public ObjectResult<Melsabex.SecurityManager.Entity.spUserHistorySelectByUserID_Result> spUserHistorySelectByUserID(Nullable<int> userID, Nullable<global::System.DateTime> dateRangeFrom, Nullable<global::System.DateTime> dateRangeTo)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(global::System.Int32));
            }
    
            ObjectParameter dateRangeFromParameter;
            if (dateRangeFrom.HasValue)
            {
                dateRangeFromParameter = new ObjectParameter("DateRangeFrom", dateRangeFrom);
            }
            else
            {
                dateRangeFromParameter = new ObjectParameter("DateRangeFrom", typeof(global::System.DateTime));
            }
    
            ObjectParameter dateRangeToParameter;
            if (dateRangeTo.HasValue)
            {
                dateRangeToParameter = new ObjectParameter("DateRangeTo", dateRangeTo);
            }
            else
            {
                dateRangeToParameter = new ObjectParameter("DateRangeTo", typeof(global::System.DateTime));
            }
    
            return ExecuteFunction<Melsabex.SecurityManager.Entity.spUserHistorySelectByUserID_Result>("spUserHistorySelectByUserID", userIDParameter, dateRangeFromParameter, dateRangeToParameter);
        }
        /// <summary>
        /// One UserID in, rows mapped to spUserParentSelect_Result out. A null ID is sent as a
        /// typed Int32 NULL.
        /// </summary>
        public ObjectResult<Melsabex.SecurityManager.Entity.spUserParentSelect_Result> spUserParentSelect(Nullable<int> userID)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(global::System.Int32));
            }
    
            return ExecuteFunction<Melsabex.SecurityManager.Entity.spUserParentSelect_Result>("spUserParentSelect", userIDParameter);
        }
        /// <summary>
        /// Sends a source and a target user ID, and replaces either missing ID with 0. For example,
        /// spUserPrivilegeClone(7, null) reaches the procedure as CloneFromUserID 7 and
        /// CloneToUserID 0. The method does not compare the two IDs, so passing the same ID twice
        /// is sent as it stands.
        /// </summary>
        public void spUserPrivilegeClone(Nullable<int> cloneFromUserID, Nullable<int> cloneToUserID)
        {
            ObjectParameter cloneFromUserIDParameter;
            if (cloneFromUserID.HasValue)
            {
                cloneFromUserIDParameter = new ObjectParameter("CloneFromUserID", cloneFromUserID);
            }
            else
            {
                // As in every void method here, a missing integer becomes the value 0 rather than
                // a typed NULL.
                cloneFromUserIDParameter = new ObjectParameter("CloneFromUserID", 0);
            }
            ObjectParameter cloneToUserIDParameter;
            if (cloneToUserID.HasValue)
            {
                cloneToUserIDParameter = new ObjectParameter("CloneToUserID", cloneToUserID);
            }
            else
            {
                cloneToUserIDParameter = new ObjectParameter("CloneToUserID", 0);
            }
            ObjectParameter[] userParameters = { cloneFromUserIDParameter, cloneToUserIDParameter };
            ExecuteFunction("spUserPrivilegeClone", userParameters);
        }
        /// <summary>
        /// Maps rows to spUserPrivilegeDenial_Result for one UserID. A null ID becomes a typed
        /// Int32 NULL.
        /// </summary>
        public ObjectResult<Melsabex.SecurityManager.Entity.spUserPrivilegeDenial_Result> spUserPrivilegeDenial(Nullable<int> userID)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(global::System.Int32));
            }
    
            return ExecuteFunction<Melsabex.SecurityManager.Entity.spUserPrivilegeDenial_Result>("spUserPrivilegeDenial", userIDParameter);
        }
        /// <summary>
        /// Same parameter handling as spUserPrivilegeDenial, with rows mapped to
        /// spUserPrivileges_Result instead.
        /// </summary>
        public ObjectResult<Melsabex.SecurityManager.Entity.spUserPrivileges_Result> spUserPrivileges(Nullable<int> userID)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(global::System.Int32));
            }
    
            return ExecuteFunction<Melsabex.SecurityManager.Entity.spUserPrivileges_Result>("spUserPrivileges", userIDParameter);
        }
        /// <summary>
        /// Sends UserID and SysRoleID, turning either null into 0. For example, spUserRoleAdd(12,
        /// null) sends UserID 12 and SysRoleID 0. No new key or row comes back, because the
        /// non-generic overload is used.
        /// </summary>
        public void spUserRoleAdd(Nullable<int> userID, Nullable<int> sysRoleID)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", 0);
            }
            ObjectParameter sysRoleIDParameter;
            if (sysRoleID.HasValue)
            {
                sysRoleIDParameter = new ObjectParameter("SysRoleID", sysRoleID);
            }
            else
            {
                sysRoleIDParameter = new ObjectParameter("SysRoleID", 0);
            }
            ObjectParameter[] userParameters = { userIDParameter, sysRoleIDParameter };
            ExecuteFunction("spUserRoleAdd", userParameters);
        }
        /// <summary>
        /// Sends a single UserRoleID, and a null one is sent as 0.
        /// </summary>
        public void spUserRoleDeleteByID(Nullable<int> userRoleID)
        {
            ObjectParameter userRoleIDParameter;
            if (userRoleID.HasValue)
            {
                userRoleIDParameter = new ObjectParameter("UserRoleID", userRoleID);
            }
            else
            {
                userRoleIDParameter = new ObjectParameter("UserRoleID", 0);
            }
            ObjectParameter[] userParameters = { userRoleIDParameter };
            ExecuteFunction("spUserRoleDeleteByID", userParameters);
        }
        /// <summary>
        /// Takes a lookup key but calls the non-generic overload, so no rows reach the caller. A
        /// null userID is sent as 0.
        /// </summary>
        public void spUserRoleGetByUserID(Nullable<int> userID)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", 0);
            }
            ObjectParameter[] userParameters = { userIDParameter };
            ExecuteFunction("spUserRoleGetByUserID", userParameters);
        }
        /// <summary>
        /// Sends UserID then ApplicationID. Unlike the void role methods, a missing value here
        /// becomes a typed Int32 NULL, and rows map to spUserRoleGetByUserIDAppID_Result.
        /// </summary>
        public ObjectResult<Melsabex.SecurityManager.Entity.spUserRoleGetByUserIDAppID_Result> spUserRoleGetByUserIDAppID(Nullable<int> userID, Nullable<int> applicationID)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(global::System.Int32));
            }
    
            ObjectParameter applicationIDParameter;
            if (applicationID.HasValue)
            {
                applicationIDParameter = new ObjectParameter("ApplicationID", applicationID);
            }
            else
            {
                applicationIDParameter = new ObjectParameter("ApplicationID", typeof(global::System.Int32));
            }
    
            return ExecuteFunction<Melsabex.SecurityManager.Entity.spUserRoleGetByUserIDAppID_Result>("spUserRoleGetByUserIDAppID", userIDParameter, applicationIDParameter);
        }
        /// <summary>
        /// Sends UserRoleID and LocationID, each null replaced by 0. For example, (5, null) reaches
        /// the procedure as UserRoleID 5 and LocationID 0.
        /// </summary>
        public void spUserRoleLocationAdd(Nullable<int> userRoleID, Nullable<int> locationID)
        {
            ObjectParameter userRoleIDParameter;
            if (userRoleID.HasValue)
            {
                userRoleIDParameter = new ObjectParameter("UserRoleID", userRoleID);
            }
            else
            {
                userRoleIDParameter = new ObjectParameter("UserRoleID", 0);
            }
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", 0);
            }
            ObjectParameter[] userParameters = { userRoleIDParameter, locationIDParameter };
            ExecuteFunction("spUserRoleLocationAdd", userParameters);
        }
        /// <summary>
        /// Sends a single UserRoleLocationID, and a null one is sent as 0.
        /// </summary>
        public void spUserRoleLocationDeleteByID(Nullable<int> userRoleLocationID)
        {
            ObjectParameter userRoleLocationIDParameter;
            if (userRoleLocationID.HasValue)
            {
                userRoleLocationIDParameter = new ObjectParameter("UserRoleLocationID", userRoleLocationID);
            }
            else
            {
                userRoleLocationIDParameter = new ObjectParameter("UserRoleLocationID", 0);
            }
            ObjectParameter[] userParameters = { userRoleLocationIDParameter };
            ExecuteFunction("spUserRoleLocationDeleteByID", userParameters);
        }
        /// <summary>
        /// Like spUserRoleGetByUserID, this calls the non-generic overload, so no rows come back.
        /// Both UserRoleID and CompanyID default to 0 when null.
        /// </summary>
        public void spUserRoleLocationGetByUserRoleIDCompanyID(Nullable<int> userRoleID, Nullable<int> companyID)
        {
            ObjectParameter userRoleIDParameter;
            if (userRoleID.HasValue)
            {
                userRoleIDParameter = new ObjectParameter("UserRoleID", userRoleID);
            }
            else
            {
                userRoleIDParameter = new ObjectParameter("UserRoleID", 0);
            }
            ObjectParameter companyIDParameter;
            if (companyID.HasValue)
            {
                companyIDParameter = new ObjectParameter("CompanyID", companyID);
            }
            else
            {
                companyIDParameter = new ObjectParameter("CompanyID", 0);
            }
            ObjectParameter[] userParameters = { userRoleIDParameter, companyIDParameter };
            ExecuteFunction("spUserRoleLocationGetByUserRoleIDCompanyID", userParameters);
        }
        /// <summary>
        /// Sends six parameters in the order UserName, RowCount, Like, ShowInactive, UserID,
        /// ShowAll. Each bool flag has three states, because null becomes a typed NULL rather than
        /// false. For example, spUserSearch("smi", 50, true, null, null, false) sends UserName
        /// 'smi', RowCount 50, Like true, ShowInactive NULL, UserID NULL and ShowAll false.
        /// </summary>
        public ObjectResult<Melsabex.SecurityManager.Entity.spUserSearch_Result> spUserSearch(string userName, Nullable<short> rowCount, Nullable<bool> like, Nullable<bool> showInactive, Nullable<int> userID, Nullable<bool> showAll)
        {
            ObjectParameter userNameParameter;
            if (userName != null)
            {
                userNameParameter = new ObjectParameter("UserName", userName);
            }
            else
            {
                userNameParameter = new ObjectParameter("UserName", typeof(string));
            }
    
            ObjectParameter rowCountParameter;
            if (rowCount.HasValue)
            {
                rowCountParameter = new ObjectParameter("RowCount", rowCount);
            }
            else
            {
                // typeof(short) types the NULL RowCount as Int16, matching the short argument, so
                // a caller cannot pass a row count above 32767.
                rowCountParameter = new ObjectParameter("RowCount", typeof(short));
            }
    
            ObjectParameter likeParameter;
            if (like.HasValue)
            {
                likeParameter = new ObjectParameter("Like", like);
            }
            else
            {
                // A missing Like flag is sent as a typed Boolean NULL, which the procedure
                // receives as distinct from false.
                likeParameter = new ObjectParameter("Like", typeof(bool));
            }
    
            ObjectParameter showInactiveParameter;
            if (showInactive.HasValue)
            {
                showInactiveParameter = new ObjectParameter("ShowInactive", showInactive);
            }
            else
            {
                showInactiveParameter = new ObjectParameter("ShowInactive", typeof(bool));
            }
    
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(global::System.Int32));
            }
    
            ObjectParameter showAllParameter;
            if (showAll.HasValue)
            {
                showAllParameter = new ObjectParameter("ShowAll", showAll);
            }
            else
            {
                showAllParameter = new ObjectParameter("ShowAll", typeof(bool));
            }
    
            return ExecuteFunction<Melsabex.SecurityManager.Entity.spUserSearch_Result>("spUserSearch", userNameParameter, rowCountParameter, likeParameter, showInactiveParameter, userIDParameter, showAllParameter);
        }
        /// <summary>
        /// Sends ten parameters: three text filters (UserLogin, UserName, Company), each followed
        /// by its own Contains flag, then RowCount, ShowInactive, UserID and ShowAll. Every filter
        /// and flag is converted on its own, so a Contains flag is still sent even when its text is
        /// null. Each null becomes a typed NULL, and rows map to spUserSearchFull_Result.
        /// </summary>
        public ObjectResult<Melsabex.SecurityManager.Entity.spUserSearchFull_Result> spUserSearchFull(string userLogin, Nullable<bool> userLoginContains, string userName, Nullable<bool> userNameContains, string company, Nullable<bool> companyContains, Nullable<short> rowCount, Nullable<bool> showInactive, Nullable<int> userID, Nullable<bool> showAll)
        {
            ObjectParameter userLoginParameter;
            if (userLogin != null)
            {
                userLoginParameter = new ObjectParameter("UserLogin", userLogin);
            }
            else
            {
                userLoginParameter = new ObjectParameter("UserLogin", typeof(string));
            }
    
            ObjectParameter userLoginContainsParameter;
            if (userLoginContains.HasValue)
            {
                // The Contains flag stays independent of userLogin: (null, true) sends UserLogin
                // NULL and UserLoginContains true.
                userLoginContainsParameter = new ObjectParameter("UserLoginContains", userLoginContains);
            }
            else
            {
                userLoginContainsParameter = new ObjectParameter("UserLoginContains", typeof(bool));
            }
    
            ObjectParameter userNameParameter;
            if (userName != null)
            {
                userNameParameter = new ObjectParameter("UserName", userName);
            }
            else
            {
                userNameParameter = new ObjectParameter("UserName", typeof(string));
            }
    
            ObjectParameter userNameContainsParameter;
            if (userNameContains.HasValue)
            {
                userNameContainsParameter = new ObjectParameter("UserNameContains", userNameContains);
            }
            else
            {
                userNameContainsParameter = new ObjectParameter("UserNameContains", typeof(bool));
            }
    
            ObjectParameter companyParameter;
            if (company != null)
            {
                companyParameter = new ObjectParameter("Company", company);
            }
            else
            {
                companyParameter = new ObjectParameter("Company", typeof(string));
            }
    
            ObjectParameter companyContainsParameter;
            if (companyContains.HasValue)
            {
                companyContainsParameter = new ObjectParameter("CompanyContains", companyContains);
            }
            else
            {
                companyContainsParameter = new ObjectParameter("CompanyContains", typeof(bool));
            }
    
            ObjectParameter rowCountParameter;
            if (rowCount.HasValue)
            {
                rowCountParameter = new ObjectParameter("RowCount", rowCount);
            }
            else
            {
                rowCountParameter = new ObjectParameter("RowCount", typeof(short));
            }
    
            ObjectParameter showInactiveParameter;
            if (showInactive.HasValue)
            {
                showInactiveParameter = new ObjectParameter("ShowInactive", showInactive);
            }
            else
            {
                showInactiveParameter = new ObjectParameter("ShowInactive", typeof(bool));
            }
    
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(global::System.Int32));
            }
    
            ObjectParameter showAllParameter;
            if (showAll.HasValue)
            {
                showAllParameter = new ObjectParameter("ShowAll", showAll);
            }
            else
            {
                showAllParameter = new ObjectParameter("ShowAll", typeof(bool));
            }
    
            return ExecuteFunction<Melsabex.SecurityManager.Entity.spUserSearchFull_Result>("spUserSearchFull", userLoginParameter, userLoginContainsParameter, userNameParameter, userNameContainsParameter, companyParameter, companyContainsParameter, rowCountParameter, showInactiveParameter, userIDParameter, showAllParameter);
        }
        /// <summary>
        /// Passes UserIDs, GroupIDs and ExGroupIDs through as single unparsed strings. This method
        /// does no splitting or validation, so their format must match what the procedure expects.
        /// A null in any of them becomes a typed string NULL.
        /// </summary>
        public ObjectResult<Melsabex.SecurityManager.Entity.spUserSelectByIDs_Result> spUserSelectByIDs(string userIDs, string groupIDs, string exGroupIDs)
        {
            ObjectParameter userIDsParameter;
            if (userIDs != null)
            {
                userIDsParameter = new ObjectParameter("UserIDs", userIDs);
            }
            else
            {
                userIDsParameter = new ObjectParameter("UserIDs", typeof(string));
            }
    
            ObjectParameter groupIDsParameter;
            if (groupIDs != null)
            {
                groupIDsParameter = new ObjectParameter("GroupIDs", groupIDs);
            }
            else
            {
                groupIDsParameter = new ObjectParameter("GroupIDs", typeof(string));
            }
    
            ObjectParameter exGroupIDsParameter;
            if (exGroupIDs != null)
            {
                exGroupIDsParameter = new ObjectParameter("ExGroupIDs", exGroupIDs);
            }
            else
            {
                exGroupIDsParameter = new ObjectParameter("ExGroupIDs", typeof(string));
            }
    
            return ExecuteFunction<Melsabex.SecurityManager.Entity.spUserSelectByIDs_Result>("spUserSelectByIDs", userIDsParameter, groupIDsParameter, exGroupIDsParameter);
        }
        /// <summary>
        /// Looks rows up by OldID and maps them to spUserSelectByOldID_Result. A null oldID is sent
        /// as a typed Int32 NULL.
        /// </summary>
        public ObjectResult<Melsabex.SecurityManager.Entity.spUserSelectByOldID_Result> spUserSelectByOldID(Nullable<int> oldID)
        {
            ObjectParameter oldIDParameter;
            if (oldID.HasValue)
            {
                oldIDParameter = new ObjectParameter("OldID", oldID);
            }
            else
            {
                oldIDParameter = new ObjectParameter("OldID", typeof(global::System.Int32));
            }
    
            return ExecuteFunction<Melsabex.SecurityManager.Entity.spUserSelectByOldID_Result>("spUserSelectByOldID", oldIDParameter);
        }
        /// <summary>
        /// Sends UserID, Description, URL and ApplicationID through the generic overload, and
        /// returns the procedure's rows as UserBookMarksInsert_Result. The command runs when
        /// ExecuteFunction is called, before the result is enumerated. Every missing argument,
        /// integer or string, becomes a typed NULL.
        /// </summary>
        public ObjectResult<Melsabex.SecurityManager.Entity.UserBookMarksInsert_Result> UserBookMarksInsert(Nullable<int> userID, string description, string uRL, Nullable<int> applicationID)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(global::System.Int32));
            }
    
            ObjectParameter descriptionParameter;
            if (description != null)
            {
                descriptionParameter = new ObjectParameter("Description", description);
            }
            else
            {
                descriptionParameter = new ObjectParameter("Description", typeof(string));
            }
    
            ObjectParameter uRLParameter;
            if (uRL != null)
            {
                uRLParameter = new ObjectParameter("URL", uRL);
            }
            else
            {
                // The parameter is named "URL" even though the C# argument is uRL. The function
                // import's parameter name is what must match.
                uRLParameter = new ObjectParameter("URL", typeof(string));
            }
    
            ObjectParameter applicationIDParameter;
            if (applicationID.HasValue)
            {
                applicationIDParameter = new ObjectParameter("ApplicationID", applicationID);
            }
            else
            {
                applicationIDParameter = new ObjectParameter("ApplicationID", typeof(global::System.Int32));
            }
    
            return ExecuteFunction<Melsabex.SecurityManager.Entity.UserBookMarksInsert_Result>("UserBookMarksInsert", userIDParameter, descriptionParameter, uRLParameter, applicationIDParameter);
        }
        /// <summary>
        /// Sends UserID, Phone and EMail. A missing userID becomes 0, while a missing phone or
        /// eMail is sent as a typed string NULL. Whether a NULL clears the stored value or leaves
        /// it unchanged depends on the procedure.
        /// </summary>
        public void UserContactUpdateCommand(Nullable<int> userID, string phone, string eMail)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", 0);
            }
            ObjectParameter phoneParameter;
            if (phone != null)
            {
                phoneParameter = new ObjectParameter("Phone", phone);
            }
            else
            {
                phoneParameter = new ObjectParameter("Phone", typeof(string));
            }
            ObjectParameter eMailParameter;
            if (eMail != null)
            {
                eMailParameter = new ObjectParameter("EMail", eMail);
            }
            else
            {
                eMailParameter = new ObjectParameter("EMail", typeof(string));
            }
            ObjectParameter[] userParameters = { userIDParameter, phoneParameter, eMailParameter };
            ExecuteFunction("UserContactUpdateCommand", userParameters);
        }
        /// <summary>
        /// Sends one Original_UserID, and a null one becomes 0. Nothing comes back to say whether a
        /// row was found.
        /// </summary>
        public void UserDeleteCommand(Nullable<int> original_UserID)
        {
            ObjectParameter original_UserIDParameter;
            if (original_UserID.HasValue)
            {
                original_UserIDParameter = new ObjectParameter("Original_UserID", original_UserID);
            }
            else
            {
                original_UserIDParameter = new ObjectParameter("Original_UserID", 0);
            }
            ObjectParameter[] userParameters = { original_UserIDParameter };
            ExecuteFunction("UserDeleteCommand", userParameters);
        }
        /// <summary>
        /// Sends UserID, GroupID and EditBy, in that order. A missing integer becomes 0 and a
        /// missing editBy becomes a typed string NULL.
        /// </summary>
        public void UserGroupXrefDelete(Nullable<int> userID, Nullable<int> groupID, string editBy)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", 0);
            }
            ObjectParameter groupIDParameter;
            if (groupID.HasValue)
            {
                groupIDParameter = new ObjectParameter("GroupID", groupID);
            }
            else
            {
                groupIDParameter = new ObjectParameter("GroupID", 0);
            }
            ObjectParameter editByParameter;
            if (editBy != null)
            {
                editByParameter = new ObjectParameter("EditBy", editBy);
            }
            else
            {
                editByParameter = new ObjectParameter("EditBy", typeof(string));
            }
            ObjectParameter[] userParameters = { userIDParameter, groupIDParameter, editByParameter };
            ExecuteFunction("UserGroupXrefDelete", userParameters);
        }
        /// <summary>
        /// Returns a sequence of nullable ints, one per returned row, so a NULL from the procedure
        /// shows up as null instead of failing materialisation. Unlike UserGroupXrefDelete, missing
        /// IDs become typed NULLs here rather than 0. For example, UserGroupXrefInsert(null, 4,
        /// "x") sends UserID NULL, while UserGroupXrefDelete(null, 4, "x") sends UserID 0.
        /// </summary>
        public ObjectResult<Nullable<int>> UserGroupXrefInsert(Nullable<int> userID, Nullable<int> groupID, string createBy)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(global::System.Int32));
            }
    
            ObjectParameter groupIDParameter;
            if (groupID.HasValue)
            {
                groupIDParameter = new ObjectParameter("GroupID", groupID);
            }
            else
            {
                groupIDParameter = new ObjectParameter("GroupID", typeof(global::System.Int32));
            }
    
            ObjectParameter createByParameter;
            if (createBy != null)
            {
                createByParameter = new ObjectParameter("CreateBy", createBy);
            }
            else
            {
                createByParameter = new ObjectParameter("CreateBy", typeof(string));
            }
    
            return ExecuteFunction<Nullable<int>>("UserGroupXrefInsert", userIDParameter, groupIDParameter, createByParameter);
        }
    }

    #endregion
}
#pragma warning restore 1591

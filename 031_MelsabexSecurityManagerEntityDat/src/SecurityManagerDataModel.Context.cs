/*
 * Exposes stored-procedure function imports of an Entity Framework object context as typed C#
 * methods. The parameterless constructor binds the context to the named connection string and
 * entity container and turns on lazy loading. Most methods turn each argument into an
 * ObjectParameter, using a typed null parameter whenever the argument is null, and then pass the
 * function name and those parameters to ObjectContext.ExecuteFunction. Methods that return rows
 * give back an ObjectResult of a generated result type or of string. The void methods drop the int
 * that ExecuteFunction returns.
 */
namespace Melsabex.SecurityManager.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using System.Data.EntityClient;
    using Melsabex.SecurityManager.Entity;

    public partial class SecurityManagerEntities : ObjectContext
    {
        /// <summary>
        /// The connection string found in the 'SecurityManagerEntities' section of the application configuration file.
        /// </summary>
        public const string ConnectionString = "name=SecurityManagerEntities";
        /// <summary>
        /// The name of the entity container.
        /// </summary>
        public const string ContainerName = "SecurityManagerEntities";

        /// <summary>
        /// Builds the context from the named connection string and sets the default container.
        /// Entity sets and function imports then resolve against SecurityManagerEntities without
        /// qualified names.
        /// </summary>
        public SecurityManagerEntities()
            : base(ConnectionString, ContainerName)
        {
            // With lazy loading on, reading a navigation property of an entity tracked by this
            // context runs a query on first access. That works only while the context is
            // undisposed, so entities used after disposal need their related data loaded
            // beforehand.
            this.ContextOptions.LazyLoadingEnabled = true;
        }

        /// <summary>
        /// Adds a menu entry by running the MenuInsertCommand function import with eleven
        /// arguments. A null argument is sent as a database null rather than left out, so the
        /// procedure receives every parameter on each call.
        /// </summary>
        public void MenuInsertCommand(Nullable<int> parentID, Nullable<int> applicationID, string description, Nullable<int> ordinal, Nullable<bool> isHeading, string uRL, Nullable<int> requiredPrivilege, string icon, string target, string tooltip, string pageCode)
        {
            // The same two-way pattern repeats for every argument below. A present value builds
            // the parameter from the value, and its CLR type comes from that value. A null builds
            // it from an explicit type with no value, because with no value the type could not be
            // inferred. Example: parentID = 5 gives ParentID with Value 5, while parentID = null
            // gives ParentID typed int with a null Value.
            ObjectParameter parentIDParameter;
            if (parentID.HasValue)
            {
                parentIDParameter = new ObjectParameter("ParentID", parentID);
            }
            else
            {
                // A typed null lets Entity Framework create a parameter of the right database type
                // even though there is no value, and the procedure receives a database null.
                parentIDParameter = new ObjectParameter("ParentID", typeof(int));
            }
    
            ObjectParameter applicationIDParameter;
            if (applicationID.HasValue)
            {
                applicationIDParameter = new ObjectParameter("ApplicationID", applicationID);
            }
            else
            {
                applicationIDParameter = new ObjectParameter("ApplicationID", typeof(int));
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
    
            ObjectParameter ordinalParameter;
            if (ordinal.HasValue)
            {
                // This parameter is spelled in lower case as ordinal, here and in
                // MenuUpdateCommand, unlike its neighbours. Names must match the parameter names
                // declared on the function import, so keep this spelling unless the model changes
                // with it.
                ordinalParameter = new ObjectParameter("ordinal", ordinal);
            }
            else
            {
                ordinalParameter = new ObjectParameter("ordinal", typeof(int));
            }
    
            ObjectParameter isHeadingParameter;
            if (isHeading.HasValue)
            {
                isHeadingParameter = new ObjectParameter("IsHeading", isHeading);
            }
            else
            {
                isHeadingParameter = new ObjectParameter("IsHeading", typeof(bool));
            }
    
            ObjectParameter uRLParameter;
            if (uRL != null)
            {
                uRLParameter = new ObjectParameter("URL", uRL);
            }
            else
            {
                uRLParameter = new ObjectParameter("URL", typeof(string));
            }
    
            ObjectParameter requiredPrivilegeParameter;
            if (requiredPrivilege.HasValue)
            {
                requiredPrivilegeParameter = new ObjectParameter("RequiredPrivilege", requiredPrivilege);
            }
            else
            {
                requiredPrivilegeParameter = new ObjectParameter("RequiredPrivilege", typeof(int));
            }
    
            ObjectParameter iconParameter;
            if (icon != null)
            {
                iconParameter = new ObjectParameter("Icon", icon);
            }
            else
            {
                iconParameter = new ObjectParameter("Icon", typeof(string));
            }
    
            ObjectParameter targetParameter;
            if (target != null)
            {
                targetParameter = new ObjectParameter("Target", target);
            }
            else
            {
                targetParameter = new ObjectParameter("Target", typeof(string));
            }
    
            ObjectParameter tooltipParameter;
            if (tooltip != null)
            {
                tooltipParameter = new ObjectParameter("Tooltip", tooltip);
            }
            else
            {
                tooltipParameter = new ObjectParameter("Tooltip", typeof(string));
            }
    
            ObjectParameter pageCodeParameter;
            if (pageCode != null)
            {
                pageCodeParameter = new ObjectParameter("PageCode", pageCode);
            }
            else
            {
                pageCodeParameter = new ObjectParameter("PageCode", typeof(string));
            }
    
            // The array order follows this method's signature. ExecuteFunction returns an int
            // count, which this void method drops, so callers cannot tell from here whether a row
            // was written.
            this.ExecuteFunction("MenuInsertCommand", parentIDParameter, applicationIDParameter, descriptionParameter, ordinalParameter, isHeadingParameter, uRLParameter, requiredPrivilegeParameter, iconParameter, targetParameter, tooltipParameter, pageCodeParameter);
        }
    
        /// <summary>
        /// Changes a menu entry through the MenuUpdateCommand function import. It takes thirteen
        /// values, including both pageID and menuID, and passes each one whether null or not, so
        /// the procedure always receives its full argument set.
        /// </summary>
        public void MenuUpdateCommand(Nullable<int> pageID, string description, string uRL, Nullable<int> requiredPrivilege, Nullable<int> menuID, Nullable<int> parentID, Nullable<int> ordinal, Nullable<bool> isHeading, string icon, string target, string tooltip, Nullable<int> applicationID, string pageCode)
        {
            ObjectParameter pageIDParameter;
            if (pageID.HasValue)
            {
                pageIDParameter = new ObjectParameter("PageID", pageID);
            }
            else
            {
                pageIDParameter = new ObjectParameter("PageID", typeof(int));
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
                uRLParameter = new ObjectParameter("URL", typeof(string));
            }
    
            ObjectParameter requiredPrivilegeParameter;
            if (requiredPrivilege.HasValue)
            {
                requiredPrivilegeParameter = new ObjectParameter("RequiredPrivilege", requiredPrivilege);
            }
            else
            {
                requiredPrivilegeParameter = new ObjectParameter("RequiredPrivilege", typeof(int));
            }
    
            ObjectParameter menuIDParameter;
            if (menuID.HasValue)
            {
                menuIDParameter = new ObjectParameter("MenuID", menuID);
            }
            else
            {
                menuIDParameter = new ObjectParameter("MenuID", typeof(int));
            }
    
            ObjectParameter parentIDParameter;
            if (parentID.HasValue)
            {
                parentIDParameter = new ObjectParameter("ParentID", parentID);
            }
            else
            {
                parentIDParameter = new ObjectParameter("ParentID", typeof(int));
            }
    
            ObjectParameter ordinalParameter;
            if (ordinal.HasValue)
            {
                ordinalParameter = new ObjectParameter("ordinal", ordinal);
            }
            else
            {
                ordinalParameter = new ObjectParameter("ordinal", typeof(int));
            }
    
            ObjectParameter isHeadingParameter;
            if (isHeading.HasValue)
            {
                isHeadingParameter = new ObjectParameter("IsHeading", isHeading);
            }
            else
            {
                isHeadingParameter = new ObjectParameter("IsHeading", typeof(bool));
            }
    
            ObjectParameter iconParameter;
            if (icon != null)
            {
                iconParameter = new ObjectParameter("Icon", icon);
            }
            else
            {
                iconParameter = new ObjectParameter("Icon", typeof(string));
            }
    
            ObjectParameter targetParameter;
            if (target != null)
            {
                targetParameter = new ObjectParameter("Target", target);
            }
            else
            {
                targetParameter = new ObjectParameter("Target", typeof(string));
            }
    
            ObjectParameter tooltipParameter;
            if (tooltip != null)
            {
                tooltipParameter = new ObjectParameter("Tooltip", tooltip);
            }
            else
            {
                tooltipParameter = new ObjectParameter("Tooltip", typeof(string));
            }
    
            ObjectParameter applicationIDParameter;
            if (applicationID.HasValue)
            {
                applicationIDParameter = new ObjectParameter("ApplicationID", applicationID);
            }
            else
            {
                applicationIDParameter = new ObjectParameter("ApplicationID", typeof(int));
            }
    
            ObjectParameter pageCodeParameter;
            if (pageCode != null)
            {
                pageCodeParameter = new ObjectParameter("PageCode", pageCode);
            }
            else
            {
                pageCodeParameter = new ObjectParameter("PageCode", typeof(string));
            }
    
            // The argument order here differs from MenuInsertCommand, with PageID first and
            // ApplicationID near the end. Each list follows its own method's signature, so
            // reordering one wrapper's parameters does not carry over to the other.
            this.ExecuteFunction("MenuUpdateCommand", pageIDParameter, descriptionParameter, uRLParameter, requiredPrivilegeParameter, menuIDParameter, parentIDParameter, ordinalParameter, isHeadingParameter, iconParameter, targetParameter, tooltipParameter, applicationIDParameter, pageCodeParameter);
        }
    
        /// <summary>
        /// Records a password hash for a user through PasswordHistoryInsertCommand. A null array is
        /// sent as a typed byte[] null, not as an empty array.
        /// </summary>
        public void PasswordHistoryInsertCommand(Nullable<int> userID, byte[] passwordHash)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }
    
            ObjectParameter passwordHashParameter;
            if (passwordHash != null)
            {
                passwordHashParameter = new ObjectParameter("PasswordHash", passwordHash);
            }
            else
            {
                passwordHashParameter = new ObjectParameter("PasswordHash", typeof(byte[]));
            }
    
            this.ExecuteFunction("PasswordHistoryInsertCommand", userIDParameter, passwordHashParameter);
        }
    
        /// <summary>
        /// Runs PrivilegeDeleteCommand for one privilege ID. A null ID still calls the procedure
        /// with a null PrivilegeID, so the outcome then depends on how the procedure handles a null
        /// key.
        /// </summary>
        public void PrivilegeDeleteCommand(Nullable<int> privilegeID)
        {
            ObjectParameter privilegeIDParameter;
            if (privilegeID.HasValue)
            {
                privilegeIDParameter = new ObjectParameter("PrivilegeID", privilegeID);
            }
            else
            {
                privilegeIDParameter = new ObjectParameter("PrivilegeID", typeof(int));
            }
    
            this.ExecuteFunction("PrivilegeDeleteCommand", privilegeIDParameter);
        }
    
        public void PrivilegeUpdateCommand(Nullable<int> privilegeID, Nullable<int> parentID, string name, string description, Nullable<int> privilegeType, Nullable<bool> @default, Nullable<int> applicationID, string privilegeCode)
        {
            ObjectParameter privilegeIDParameter;
            if (privilegeID.HasValue)
            {
                privilegeIDParameter = new ObjectParameter("PrivilegeID", privilegeID);
            }
            else
            {
                privilegeIDParameter = new ObjectParameter("PrivilegeID", typeof(int));
            }
    
            ObjectParameter parentIDParameter;
            if (parentID.HasValue)
            {
                parentIDParameter = new ObjectParameter("ParentID", parentID);
            }
            else
            {
                parentIDParameter = new ObjectParameter("ParentID", typeof(int));
            }
    
            ObjectParameter nameParameter;
            if (name != null)
            {
                nameParameter = new ObjectParameter("Name", name);
            }
            else
            {
                nameParameter = new ObjectParameter("Name", typeof(string));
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
    
            ObjectParameter privilegeTypeParameter;
            if (privilegeType.HasValue)
            {
                privilegeTypeParameter = new ObjectParameter("PrivilegeType", privilegeType);
            }
            else
            {
                privilegeTypeParameter = new ObjectParameter("PrivilegeType", typeof(int));
            }
    
            ObjectParameter defaultParameter;
            if (@default.HasValue)
            {
                defaultParameter = new ObjectParameter("Default", @default);
            }
            else
            {
                defaultParameter = new ObjectParameter("Default", typeof(bool));
            }
    
            ObjectParameter applicationIDParameter;
            if (applicationID.HasValue)
            {
                applicationIDParameter = new ObjectParameter("ApplicationID", applicationID);
            }
            else
            {
                applicationIDParameter = new ObjectParameter("ApplicationID", typeof(int));
            }
    
            ObjectParameter privilegeCodeParameter;
            if (privilegeCode != null)
            {
                privilegeCodeParameter = new ObjectParameter("PrivilegeCode", privilegeCode);
            }
            else
            {
                privilegeCodeParameter = new ObjectParameter("PrivilegeCode", typeof(string));
            }
    
            this.ExecuteFunction("PrivilegeUpdateCommand", privilegeIDParameter, parentIDParameter, nameParameter, descriptionParameter, privilegeTypeParameter, defaultParameter, applicationIDParameter, privilegeCodeParameter);
        }
    
        /// <summary>
        /// Passes a failed logon for a user to RegisterBadLogonAttempt, together with the attempt
        /// time, the allowed count and a reset flag. Any counting, comparison or lockout happens
        /// inside the procedure. This wrapper only forwards the four values and returns nothing.
        /// </summary>
        public void RegisterBadLogonAttempt(Nullable<int> userID, Nullable<System.DateTime> lastLogonAttempt, Nullable<int> badLogonAttemptsAllowed, Nullable<bool> shouldResetCounter)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }
    
            ObjectParameter lastLogonAttemptParameter;
            if (lastLogonAttempt.HasValue)
            {
                // A present DateTime is passed with its Kind unchanged. No conversion to or from
                // UTC happens here, so callers must supply the time in whatever zone the stored
                // data uses.
                lastLogonAttemptParameter = new ObjectParameter("LastLogonAttempt", lastLogonAttempt);
            }
            else
            {
                lastLogonAttemptParameter = new ObjectParameter("LastLogonAttempt", typeof(System.DateTime));
            }
    
            ObjectParameter badLogonAttemptsAllowedParameter;
            if (badLogonAttemptsAllowed.HasValue)
            {
                badLogonAttemptsAllowedParameter = new ObjectParameter("BadLogonAttemptsAllowed", badLogonAttemptsAllowed);
            }
            else
            {
                badLogonAttemptsAllowedParameter = new ObjectParameter("BadLogonAttemptsAllowed", typeof(int));
            }
    
            ObjectParameter shouldResetCounterParameter;
            if (shouldResetCounter.HasValue)
            {
                shouldResetCounterParameter = new ObjectParameter("ShouldResetCounter", shouldResetCounter);
            }
            else
            {
                shouldResetCounterParameter = new ObjectParameter("ShouldResetCounter", typeof(bool));
            }
    
            this.ExecuteFunction("RegisterBadLogonAttempt", userIDParameter, lastLogonAttemptParameter, badLogonAttemptsAllowedParameter, shouldResetCounterParameter);
        }
    
        /// <summary>
        /// Forwards a user ID and two timestamps to RegisterLogonAttempt. UserLockedOut is a date
        /// rather than a flag, so a null value sends a typed DateTime null.
        /// </summary>
        public void RegisterLogonAttempt(Nullable<int> userID, Nullable<System.DateTime> userLockedOut, Nullable<System.DateTime> lastLogonAttempt)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }
    
            ObjectParameter userLockedOutParameter;
            if (userLockedOut.HasValue)
            {
                userLockedOutParameter = new ObjectParameter("UserLockedOut", userLockedOut);
            }
            else
            {
                userLockedOutParameter = new ObjectParameter("UserLockedOut", typeof(System.DateTime));
            }
    
            ObjectParameter lastLogonAttemptParameter;
            if (lastLogonAttempt.HasValue)
            {
                lastLogonAttemptParameter = new ObjectParameter("LastLogonAttempt", lastLogonAttempt);
            }
            else
            {
                lastLogonAttemptParameter = new ObjectParameter("LastLogonAttempt", typeof(System.DateTime));
            }
    
            this.ExecuteFunction("RegisterLogonAttempt", userIDParameter, userLockedOutParameter, lastLogonAttemptParameter);
        }
    
        /// <summary>
        /// Takes no arguments and returns each row's single value as a string. An ObjectResult can
        /// be enumerated only once, so call ToList first if the values are needed more than once.
        /// </summary>
        public ObjectResult<string> SessionArchiveSelectSessionsbyDateRange()
        {
            return base.ExecuteFunction<string>("SessionArchiveSelectSessionsbyDateRange");
        }
    
        /// <summary>
        /// Stores exception text against a session, identified by Guid, through
        /// SessionExceptionInsert. A null Guid is sent as a typed Guid null, and the text is passed
        /// as given with no truncation in this method.
        /// </summary>
        public void SessionExceptionInsert(Nullable<System.Guid> sessionID, string exception)
        {
            ObjectParameter sessionIDParameter;
            if (sessionID.HasValue)
            {
                sessionIDParameter = new ObjectParameter("SessionID", sessionID);
            }
            else
            {
                sessionIDParameter = new ObjectParameter("SessionID", typeof(System.Guid));
            }
    
            ObjectParameter exceptionParameter;
            if (exception != null)
            {
                exceptionParameter = new ObjectParameter("Exception", exception);
            }
            else
            {
                exceptionParameter = new ObjectParameter("Exception", typeof(string));
            }
    
            this.ExecuteFunction("SessionExceptionInsert", sessionIDParameter, exceptionParameter);
        }
    
        /// <summary>
        /// Ends a session by calling SessionLogoff with its Guid. A null Guid still calls the
        /// procedure, with a null SessionID.
        /// </summary>
        public void SessionLogoff(Nullable<System.Guid> sessionID)
        {
            ObjectParameter sessionIDParameter;
            if (sessionID.HasValue)
            {
                sessionIDParameter = new ObjectParameter("SessionID", sessionID);
            }
            else
            {
                sessionIDParameter = new ObjectParameter("SessionID", typeof(System.Guid));
            }
    
            this.ExecuteFunction("SessionLogoff", sessionIDParameter);
        }
    
        /// <summary>
        /// Replaces a user's password data through SetUserPassword, passing a hash, an encrypted
        /// form and an expiry date. This method does no hashing or encryption, so the caller must
        /// compute both byte arrays beforehand.
        /// </summary>
        public void SetUserPassword(Nullable<int> userID, byte[] passwordHash, byte[] encryptedPassword, Nullable<System.DateTime> passwordExpires)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }
    
            ObjectParameter passwordHashParameter;
            if (passwordHash != null)
            {
                passwordHashParameter = new ObjectParameter("PasswordHash", passwordHash);
            }
            else
            {
                passwordHashParameter = new ObjectParameter("PasswordHash", typeof(byte[]));
            }
    
            ObjectParameter encryptedPasswordParameter;
            if (encryptedPassword != null)
            {
                encryptedPasswordParameter = new ObjectParameter("EncryptedPassword", encryptedPassword);
            }
            else
            {
                encryptedPasswordParameter = new ObjectParameter("EncryptedPassword", typeof(byte[]));
            }
    
            ObjectParameter passwordExpiresParameter;
            if (passwordExpires.HasValue)
            {
                passwordExpiresParameter = new ObjectParameter("PasswordExpires", passwordExpires);
            }
            else
            {
                passwordExpiresParameter = new ObjectParameter("PasswordExpires", typeof(System.DateTime));
            }
    
            this.ExecuteFunction("SetUserPassword", userIDParameter, passwordHashParameter, encryptedPasswordParameter, passwordExpiresParameter);
        }
    
        /// <summary>
        /// Returns rows mapped to spActiveDefaultPageUsers_Result from a parameterless procedure.
        /// Rows are read as the caller enumerates, so the context should stay undisposed until
        /// enumeration ends.
        /// </summary>
        public ObjectResult<spActiveDefaultPageUsers_Result> spActiveDefaultPageUsers()
        {
            return base.ExecuteFunction<spActiveDefaultPageUsers_Result>("spActiveDefaultPageUsers");
        }
    
        /// <summary>
        /// Runs spAllUserRightsGetByLoginNameGroup with a login name and a group. The method is
        /// void and uses the non-generic ExecuteFunction, so any rows the procedure selects are not
        /// returned to the caller.
        /// </summary>
        public void spAllUserRightsGetByLoginNameGroup(string loginName, string group)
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
    
            ObjectParameter groupParameter;
            if (group != null)
            {
                groupParameter = new ObjectParameter("Group", group);
            }
            else
            {
                groupParameter = new ObjectParameter("Group", typeof(string));
            }
    
            this.ExecuteFunction("spAllUserRightsGetByLoginNameGroup", loginNameParameter, groupParameter);
        }
    
        /// <summary>
        /// Returns applications for a user, filtered by a string of application codes. The codes
        /// travel as one string parameter, and the procedure alone decides how that string is split
        /// or matched.
        /// </summary>
        public ObjectResult<spApplicationByUserApplicationCodesSelect_Result> spApplicationByUserApplicationCodesSelect(Nullable<int> user_id, string applicationCodes)
        {
            ObjectParameter user_idParameter;
            if (user_id.HasValue)
            {
                // The name user_id, with an underscore, differs from the UserID spelling used
                // elsewhere. It must match this function import's declaration.
                user_idParameter = new ObjectParameter("user_id", user_id);
            }
            else
            {
                user_idParameter = new ObjectParameter("user_id", typeof(int));
            }
    
            ObjectParameter applicationCodesParameter;
            if (applicationCodes != null)
            {
                applicationCodesParameter = new ObjectParameter("ApplicationCodes", applicationCodes);
            }
            else
            {
                applicationCodesParameter = new ObjectParameter("ApplicationCodes", typeof(string));
            }
    
            return base.ExecuteFunction<spApplicationByUserApplicationCodesSelect_Result>("spApplicationByUserApplicationCodesSelect", user_idParameter, applicationCodesParameter);
        }
    
        /// <summary>
        /// Returns the menu rows for one application as spApplicationMenu_Result objects. Passing
        /// null sends a typed int null for ApplicationID.
        /// </summary>
        public ObjectResult<spApplicationMenu_Result> spApplicationMenu(Nullable<int> applicationID)
        {
            ObjectParameter applicationIDParameter;
            if (applicationID.HasValue)
            {
                applicationIDParameter = new ObjectParameter("ApplicationID", applicationID);
            }
            else
            {
                applicationIDParameter = new ObjectParameter("ApplicationID", typeof(int));
            }
    
            return base.ExecuteFunction<spApplicationMenu_Result>("spApplicationMenu", applicationIDParameter);
        }
    
        /// <summary>
        /// Calls spCheckForUserLoginsAboutToBeDisabled with an environment string and returns
        /// nothing. Any output the procedure produces stays on the database side.
        /// </summary>
        public void spCheckForUserLoginsAboutToBeDisabled(string environment)
        {
            ObjectParameter environmentParameter;
            if (environment != null)
            {
                environmentParameter = new ObjectParameter("Environment", environment);
            }
            else
            {
                environmentParameter = new ObjectParameter("Environment", typeof(string));
            }
    
            this.ExecuteFunction("spCheckForUserLoginsAboutToBeDisabled", environmentParameter);
        }
    
        /// <summary>
        /// Fetches companies as spCompanyGetAll_Result rows, with no parameters to filter by.
        /// </summary>
        public ObjectResult<spCompanyGetAll_Result> spCompanyGetAll()
        {
            return base.ExecuteFunction<spCompanyGetAll_Result>("spCompanyGetAll");
        }
    
        /// <summary>
        /// Returns companies linked to a login name. A null name is still sent, as a typed string
        /// null.
        /// </summary>
        public ObjectResult<spCompanyGetByLoginName_Result> spCompanyGetByLoginName(string loginName)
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
    
            return base.ExecuteFunction<spCompanyGetByLoginName_Result>("spCompanyGetByLoginName", loginNameParameter);
        }
    
        /// <summary>
        /// Runs spCompanyGetByLoginRightCode with a login name and a right code. Like the other
        /// void wrappers it discards any result set and keeps only the effects of the call.
        /// </summary>
        public void spCompanyGetByLoginRightCode(string loginName, string rightCode)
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
    
            ObjectParameter rightCodeParameter;
            if (rightCode != null)
            {
                rightCodeParameter = new ObjectParameter("RightCode", rightCode);
            }
            else
            {
                rightCodeParameter = new ObjectParameter("RightCode", typeof(string));
            }
    
            this.ExecuteFunction("spCompanyGetByLoginRightCode", loginNameParameter, rightCodeParameter);
        }
    
        /// <summary>
        /// Has the same two arguments and shape as spCompanyGetByLoginRightCode but targets the
        /// separate NoVirtual function import. The two differ only in which procedure runs.
        /// </summary>
        public void spCompanyGetByLoginRightCodeNoVirtual(string loginName, string rightCode)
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
    
            ObjectParameter rightCodeParameter;
            if (rightCode != null)
            {
                rightCodeParameter = new ObjectParameter("RightCode", rightCode);
            }
            else
            {
                rightCodeParameter = new ObjectParameter("RightCode", typeof(string));
            }
    
            this.ExecuteFunction("spCompanyGetByLoginRightCodeNoVirtual", loginNameParameter, rightCodeParameter);
        }
    
        /// <summary>
        /// Lists countries as spCountryFetch_Result rows, with no parameters.
        /// </summary>
        public ObjectResult<spCountryFetch_Result> spCountryFetch()
        {
            return base.ExecuteFunction<spCountryFetch_Result>("spCountryFetch");
        }
    
        public void spEventLogAdd(string system, string loginName, string @event, string parameters)
        {
            ObjectParameter systemParameter;
            if (system != null)
            {
                systemParameter = new ObjectParameter("System", system);
            }
            else
            {
                systemParameter = new ObjectParameter("System", typeof(string));
            }
    
            ObjectParameter loginNameParameter;
            if (loginName != null)
            {
                loginNameParameter = new ObjectParameter("LoginName", loginName);
            }
            else
            {
                loginNameParameter = new ObjectParameter("LoginName", typeof(string));
            }
    
            ObjectParameter eventParameter;
            if (@event != null)
            {
                eventParameter = new ObjectParameter("Event", @event);
            }
            else
            {
                eventParameter = new ObjectParameter("Event", typeof(string));
            }
    
            ObjectParameter parametersParameter;
            if (parameters != null)
            {
                parametersParameter = new ObjectParameter("Parameters", parameters);
            }
            else
            {
                parametersParameter = new ObjectParameter("Parameters", typeof(string));
            }
    
            this.ExecuteFunction("spEventLogAdd", systemParameter, loginNameParameter, eventParameter, parametersParameter);
        }
    
        /// <summary>
        /// Looks up a page URL by page ID. The result is a sequence of strings, so a caller wanting
        /// one URL takes the first element and must handle an empty sequence.
        /// </summary>
        public ObjectResult<string> spFetchPageURLByPageID(Nullable<int> pageID)
        {
            ObjectParameter pageIDParameter;
            if (pageID.HasValue)
            {
                pageIDParameter = new ObjectParameter("PageID", pageID);
            }
            else
            {
                pageIDParameter = new ObjectParameter("PageID", typeof(int));
            }
    
            return base.ExecuteFunction<string>("spFetchPageURLByPageID", pageIDParameter);
        }
    
        /// <summary>
        /// Returns spGetBrandedLogoByDomain_Result rows for a domain string. A null domain is sent
        /// as a typed string null.
        /// </summary>
        public ObjectResult<spGetBrandedLogoByDomain_Result> spGetBrandedLogoByDomain(string domain)
        {
            ObjectParameter domainParameter;
            if (domain != null)
            {
                domainParameter = new ObjectParameter("Domain", domain);
            }
            else
            {
                domainParameter = new ObjectParameter("Domain", typeof(string));
            }
    
            return base.ExecuteFunction<spGetBrandedLogoByDomain_Result>("spGetBrandedLogoByDomain", domainParameter);
        }
    
        /// <summary>
        /// Returns spGetGroupMembers_Result rows for one group ID.
        /// </summary>
        public ObjectResult<spGetGroupMembers_Result> spGetGroupMembers(Nullable<int> groupID)
        {
            ObjectParameter groupIDParameter;
            if (groupID.HasValue)
            {
                groupIDParameter = new ObjectParameter("GroupID", groupID);
            }
            else
            {
                groupIDParameter = new ObjectParameter("GroupID", typeof(int));
            }
    
            return base.ExecuteFunction<spGetGroupMembers_Result>("spGetGroupMembers", groupIDParameter);
        }
    
        /// <summary>
        /// Unlike the other wrappers, the second argument is an ObjectParameter that the caller
        /// builds and that goes straight into the call. The caller picks its name and type, which
        /// must match the function import. If the import declares it as an output parameter, Entity
        /// Framework sets its Value after the command runs. Example: a parameter built as new
        /// ObjectParameter(name, typeof(int)) is passed in, and its Value is read once this method
        /// returns.
        /// </summary>
        public void spGetUserID(string loginName, ObjectParameter userID)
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
    
            this.ExecuteFunction("spGetUserID", loginNameParameter, userID);
        }
    
        /// <summary>
        /// Calls spGetUserIDByUserNamePassword with a user name and a password string. The password
        /// is passed exactly as given, with no hashing here. Because the method is void, no user ID
        /// reaches the caller through this wrapper.
        /// </summary>
        public void spGetUserIDByUserNamePassword(string userName, string password)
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
    
            ObjectParameter passwordParameter;
            if (password != null)
            {
                passwordParameter = new ObjectParameter("Password", password);
            }
            else
            {
                passwordParameter = new ObjectParameter("Password", typeof(string));
            }
    
            this.ExecuteFunction("spGetUserIDByUserNamePassword", userNameParameter, passwordParameter);
        }
    
        /// <summary>
        /// Returns spGetUserPasswordByID_Result rows for a user ID. A null ID is sent as a typed
        /// int null.
        /// </summary>
        public ObjectResult<spGetUserPasswordByID_Result> spGetUserPasswordByID(Nullable<int> userID)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }
    
            return base.ExecuteFunction<spGetUserPasswordByID_Result>("spGetUserPasswordByID", userIDParameter);
        }
    
        /// <summary>
        /// Returns a user's applications. The parameter is spelled userID in lower case here and in
        /// spGetUsersDefaultPages, unlike UserID in other wrappers. Keep it matching the function
        /// import.
        /// </summary>
        public ObjectResult<spGetUsersApplications_Result> spGetUsersApplications(Nullable<int> userID)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("userID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("userID", typeof(int));
            }
    
            return base.ExecuteFunction<spGetUsersApplications_Result>("spGetUsersApplications", userIDParameter);
        }
    
        /// <summary>
        /// Returns default pages for a user within one application. Both IDs are optional, and a
        /// missing one is sent as a typed int null. The names userID and appID follow the casing of
        /// the function import.
        /// </summary>
        public ObjectResult<spGetUsersDefaultPages_Result> spGetUsersDefaultPages(Nullable<int> userID, Nullable<int> appID)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("userID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("userID", typeof(int));
            }
    
            ObjectParameter appIDParameter;
            if (appID.HasValue)
            {
                appIDParameter = new ObjectParameter("appID", appID);
            }
            else
            {
                appIDParameter = new ObjectParameter("appID", typeof(int));
            }
    
            return base.ExecuteFunction<spGetUsersDefaultPages_Result>("spGetUsersDefaultPages", userIDParameter, appIDParameter);
        }
    
        /// <summary>
        /// Returns spGroupGetByUserID_Result rows for a user ID.
        /// </summary>
        public ObjectResult<spGroupGetByUserID_Result> spGroupGetByUserID(Nullable<int> userID)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }
    
            return base.ExecuteFunction<spGroupGetByUserID_Result>("spGroupGetByUserID", userIDParameter);
        }
    
        /// <summary>
        /// Returns spGroupPrivilegeXRefSelectByInheritedGroups_Result rows for one group ID. Any
        /// walk over group inheritance happens in the database, not in this method.
        /// </summary>
        public ObjectResult<spGroupPrivilegeXRefSelectByInheritedGroups_Result> spGroupPrivilegeXRefSelectByInheritedGroups(Nullable<int> groupID)
        {
            ObjectParameter groupIDParameter;
            if (groupID.HasValue)
            {
                groupIDParameter = new ObjectParameter("GroupID", groupID);
            }
            else
            {
                groupIDParameter = new ObjectParameter("GroupID", typeof(int));
            }
    
            return base.ExecuteFunction<spGroupPrivilegeXRefSelectByInheritedGroups_Result>("spGroupPrivilegeXRefSelectByInheritedGroups", groupIDParameter);
        }
    
        /// <summary>
        /// Returns spGroupPrivilegeXRefSelectByUserID_Result rows, keyed by user ID instead of
        /// group ID.
        /// </summary>
        public ObjectResult<spGroupPrivilegeXRefSelectByUserID_Result> spGroupPrivilegeXRefSelectByUserID(Nullable<int> userID)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }
    
            return base.ExecuteFunction<spGroupPrivilegeXRefSelectByUserID_Result>("spGroupPrivilegeXRefSelectByUserID", userIDParameter);
        }
    
        /// <summary>
        /// Runs spGroupRightGetByLoginGroupCode with a login name and a group code. As a void
        /// wrapper it returns no rows to the caller.
        /// </summary>
        public void spGroupRightGetByLoginGroupCode(string loginName, string groupCode)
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
    
            ObjectParameter groupCodeParameter;
            if (groupCode != null)
            {
                groupCodeParameter = new ObjectParameter("GroupCode", groupCode);
            }
            else
            {
                groupCodeParameter = new ObjectParameter("GroupCode", typeof(string));
            }
    
            this.ExecuteFunction("spGroupRightGetByLoginGroupCode", loginNameParameter, groupCodeParameter);
        }
    
        /// <summary>
        /// Takes the same input as spGroupGetByUserID but calls a different function import and
        /// maps rows to spGroupSelectByUserID_Result.
        /// </summary>
        public ObjectResult<spGroupSelectByUserID_Result> spGroupSelectByUserID(Nullable<int> userID)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }
    
            return base.ExecuteFunction<spGroupSelectByUserID_Result>("spGroupSelectByUserID", userIDParameter);
        }
    
        /// <summary>
        /// Returns spGroupUsersSelect_Result rows for one group ID. A null ID is sent as a typed
        /// int null.
        /// </summary>
        public ObjectResult<spGroupUsersSelect_Result> spGroupUsersSelect(Nullable<int> groupID)
        {
            ObjectParameter groupIDParameter;
            if (groupID.HasValue)
            {
                groupIDParameter = new ObjectParameter("GroupID", groupID);
            }
            else
            {
                groupIDParameter = new ObjectParameter("GroupID", typeof(int));
            }
    
            return base.ExecuteFunction<spGroupUsersSelect_Result>("spGroupUsersSelect", groupIDParameter);
        }
    
        /// <summary>
        /// Returns spIDMLocationsGetByUserName_Result rows for a user name. A null name is sent as
        /// a typed string null.
        /// </summary>
        public ObjectResult<spIDMLocationsGetByUserName_Result> spIDMLocationsGetByUserName(string userName)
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
    
            // As with the other generic calls here, the returned ObjectResult can be enumerated
            // only once. It should be fully read or disposed so that its data reader is released.
            return base.ExecuteFunction<spIDMLocationsGetByUserName_Result>("spIDMLocationsGetByUserName", userNameParameter);
        }
    }
}

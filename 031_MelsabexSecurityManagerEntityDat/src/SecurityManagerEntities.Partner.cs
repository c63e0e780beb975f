namespace Melsabex.SecurityManager.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    using System.Linq;
    using Melsabex.SecurityManager.Entity;

    /// <summary>
    /// SecurityManager context.
    /// </summary>
    public partial class SecurityManagerEntities
    {
        /// <summary>
        /// Executes the sp import group privileges from old security.
        /// </summary>
        /// <param name="securitysysroleid">The securitysysroleid.</param>
        /// <param name="securitysysrightid">The securitysysrightid.</param>
        public void spImportGroupPrivilegesFromOldSecurity(int? securitysysroleid, int? securitysysrightid)
        {
            // A missing role ID is sent as 0 rather than as a typed null, so the procedure
            // receives 0 for both a null argument and an explicit 0 and cannot tell them apart.
            var sysroleParameter = securitysysroleid.HasValue ?
                new ObjectParameter("securitysysroleid", securitysysroleid) :
                new ObjectParameter("securitysysroleid", 0);

            // As with the role ID, a null right ID reaches the procedure as 0 rather than as a
            // database null.
            var sysrightParameter = securitysysrightid.HasValue ?
                new ObjectParameter("securitysysrightid", securitysysrightid) :
                new ObjectParameter("securitysysrightid", 0);


            // This call returns nothing to the caller, so any result set or output the procedure
            // produces is dropped and only an exception signals failure.
            base.ExecuteFunction("spImportGroupPrivilegesFromOldSecurity", sysroleParameter, sysrightParameter);
        }

        /// <summary>
        /// Executes the sp import group users from old security.
        /// </summary>
        /// <param name="securitysysroleid">The securitysysroleid.</param>
        /// <param name="userName">Name of the user.</param>
        public void spImportGroupUsersFromOldSecurity(int? securitysysroleid, string userName)
        {
            // A null role ID becomes 0, so callers that mean "no role" and callers that pass 0
            // send the same value.
            var sysroleIDParameter = securitysysroleid.HasValue ?
                new ObjectParameter("securitysysroleid", securitysysroleid) :
                new ObjectParameter("securitysysroleid", 0);

            // A null name is sent as a typed string null.
            var userNameParameter = userName != null ?
                new ObjectParameter("UserName", userName) :
                new ObjectParameter("UserName", typeof(string));


            // The procedure's result, if any, is not read; success is judged only by the absence
            // of an exception.
            base.ExecuteFunction("spImportGroupUsersFromOldSecurity", sysroleIDParameter, userNameParameter);
        }

        /// <summary>
        /// Executes the sp location get by login right code.
        /// </summary>
        /// <param name="loginName">Name of the login.</param>
        /// <param name="rightCode">The right code.</param>
        /// <param name="companyID">The company ID.</param>
        /// <param name="yard">if set to <c>true</c> [yard].</param>
        /// <param name="plant">if set to <c>true</c> [plant].</param>
        /// <returns></returns>
        public ObjectResult<spLocationGetByLoginRightCode_Result> spLocationGetByLoginRightCode(string loginName, string rightCode, int? companyID, bool? yard, bool? plant)
        {
            // Each nullable argument below is paired with a parameter that either carries the
            // value or, when missing, carries only the CLR type so the provider can send a typed
            // database null.
            ObjectParameter loginNameParameter;

            if (loginName != null)
            {
                loginNameParameter = new ObjectParameter("LoginName", loginName);
            }
            else
            {
                // Passing typeof(string) instead of a value declares the parameter type without a
                // value, which Entity Framework sends as a database null of that type.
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


            ObjectParameter companyIDParameter;

            if (companyID.HasValue)
            {
                companyIDParameter = new ObjectParameter("CompanyID", companyID);
            }
            else
            {
                // A missing company ID is sent as a typed null here, whereas
                // spLocationGetByLoginRightCodeTemp sends 0 for the same case; the two methods can
                // therefore give different results for the same arguments.
                companyIDParameter = new ObjectParameter("CompanyID", typeof(int));
            }


            ObjectParameter yardParameter;

            if (yard.HasValue)
            {
                yardParameter = new ObjectParameter("Yard", yard);
            }
            else
            {
                // A missing yard flag becomes a typed null, not false.
                yardParameter = new ObjectParameter("Yard", typeof(bool));
            }


            ObjectParameter plantParameter;

            if (plant.HasValue)
            {
                plantParameter = new ObjectParameter("Plant", plant);
            }
            else
            {
                plantParameter = new ObjectParameter("Plant", typeof(bool));
            }


            // The returned ObjectResult is a forward-only reader tied to this context; it can be
            // enumerated only once and must be consumed before the context is disposed.
            return base.ExecuteFunction<spLocationGetByLoginRightCode_Result>("spLocationGetByLoginRightCode", loginNameParameter, rightCodeParameter, companyIDParameter, yardParameter, plantParameter);
        }

        /// <summary>
        /// Executes the sp location get by login right code temp.
        /// </summary>
        /// <param name="loginName">Name of the login.</param>
        /// <param name="rightCode">The right code.</param>
        /// <param name="companyID">The company ID.</param>
        /// <param name="yard">if set to <c>true</c> [yard].</param>
        /// <param name="plant">if set to <c>true</c> [plant].</param>
        public void spLocationGetByLoginRightCodeTemp(string loginName, string rightCode, int? companyID, bool? yard, bool? plant)
        {
            // This variable holds the login name despite its name; a null login is sent as a
            // typed string null.
            var sysroleIDParameter = loginName != null ?
                new ObjectParameter("LoginName", loginName) :
                new ObjectParameter("LoginName", typeof(string));

            // This variable holds the right code despite its name; a null right code is sent as
            // a typed string null.
            var userNameParameter = rightCode != null ?
                new ObjectParameter("RightCode", rightCode) :
                new ObjectParameter("RightCode", typeof(string));

            // Unlike spLocationGetByLoginRightCode, a missing company ID is sent as 0 here, not as
            // a typed null.
            var companyParameter = companyID.HasValue ?
                new ObjectParameter("CompanyID", companyID) :
                new ObjectParameter("CompanyID", 0);

            // A missing yard flag is sent as false, so null and false reach the procedure as the
            // same value.
            var yardParameter = yard.HasValue ?
                new ObjectParameter("Yard", yard) :
                new ObjectParameter("Yard", false);

            // A missing plant flag is sent as false, matching the yard flag's handling.
            var plantParameter = plant.HasValue ?
                new ObjectParameter("Plant", plant) :
                new ObjectParameter("Plant", false);


            // Parameters are passed in the order login, right code, company, yard, plant;
            // ObjectParameter binds by name, so this order is for readability only.
            base.ExecuteFunction("spLocationGetByLoginRightCodeTemp", sysroleIDParameter, userNameParameter, companyParameter, yardParameter, plantParameter);
        }

        /// <summary>
        /// Executes the sp mark database objects for recompile.
        /// </summary>
        public void spMarkDatabaseObjectsForRecompile()
        {
            // This takes no arguments and returns nothing; its effect lies entirely in the
            // database.
            base.ExecuteFunction("spMarkDatabaseObjectsForRecompile");
        }

        /// <summary>
        /// Executes the sp menu by application ID etc.
        /// </summary>
        /// <param name="applicationID">The application ID.</param>
        /// <param name="userID">The user ID.</param>
        /// <returns></returns>
        public ObjectResult<spMenuByApplicationIDEtc_Result> spMenuByApplicationIDEtc(int? applicationID, int? userID)
        {
            ObjectParameter applicationIDParameter;

            if (applicationID.HasValue)
            {
                applicationIDParameter = new ObjectParameter("ApplicationID", applicationID);
            }
            else
            {
                // A missing application ID is sent as a typed int null, leaving the procedure to
                // decide what null means.
                applicationIDParameter = new ObjectParameter("ApplicationID", typeof(int));
            }


            ObjectParameter userIDParameter;

            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }


            // The result must be enumerated once while the context is alive.
            return base.ExecuteFunction<spMenuByApplicationIDEtc_Result>("spMenuByApplicationIDEtc", applicationIDParameter, userIDParameter);
        }

        /// <summary>
        /// Executes the sp menu by user application codes select.
        /// </summary>
        /// <param name="user_id">The user id.</param>
        /// <param name="applicationCodes">The application codes.</param>
        /// <returns></returns>
        public ObjectResult<spMenuByUserApplicationCodesSelect_Result> spMenuByUserApplicationCodesSelect(int? user_id, string applicationCodes)
        {
            ObjectParameter user_IDParameter;

            if (user_id.HasValue)
            {
                // The parameter name "user_id" must match the procedure's function import exactly,
                // including its lowercase underscore form.
                user_IDParameter = new ObjectParameter("user_id", user_id);
            }
            else
            {
                user_IDParameter = new ObjectParameter("user_id", typeof(int));
            }


            ObjectParameter applicationCodesParameter;

            if (applicationCodes != null)
            {
                // The application codes travel as one string; any splitting into separate codes is
                // done by the procedure.
                applicationCodesParameter = new ObjectParameter("ApplicationCodes", applicationCodes);
            }
            else
            {
                applicationCodesParameter = new ObjectParameter("ApplicationCodes", typeof(string));
            }


            // Like the other result-returning calls, the ObjectResult can be enumerated only once.
            return base.ExecuteFunction<spMenuByUserApplicationCodesSelect_Result>("spMenuByUserApplicationCodesSelect", user_IDParameter, applicationCodesParameter);
        }

        /// <summary>
        /// Executes the sp menu get by user and application.
        /// </summary>
        /// <param name="userID">The user ID.</param>
        /// <param name="applicationID">The application ID.</param>
        /// <returns></returns>
        public ObjectResult<spMenuGetByUserAndApplication_Result> spMenuGetByUserAndApplication(int? userID, int? applicationID)
        {
            ObjectParameter userIDParameter;

            if (userID.HasValue)
            {
                // Parameters here are built user first, then application, the reverse of
                // spMenuByApplicationIDEtc, but binding is by name so the order does not matter.
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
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


            return base.ExecuteFunction<spMenuGetByUserAndApplication_Result>("spMenuGetByUserAndApplication", userIDParameter, applicationIDParameter);
        }

        /// <summary>
        /// Executes the sp migration create user table with decrypted password.
        /// </summary>
        public void spMigrationCreateUserTableWithDecryptedPassword()
        {
            // This returns nothing; callers get no sign of what the procedure wrote beyond an
            // exception on failure.
            base.ExecuteFunction("spMigrationCreateUserTableWithDecryptedPassword");
        }

        /// <summary>
        /// Executes the sp migration remove user conflict.
        /// </summary>
        public void spMigrationRemoveUserConflict()
        {
            // This takes no arguments and discards any result.
            base.ExecuteFunction("spMigrationRemoveUserConflict");
        }

        /// <summary>
        /// Executes the sp migration user insert command.
        /// </summary>
        /// <param name="parentID">The parent ID.</param>
        /// <param name="userCreated">The user created.</param>
        /// <param name="username">The username.</param>
        /// <param name="passwordHash">The password hash.</param>
        /// <param name="encryptedPassword">The encrypted password.</param>
        /// <param name="passwordExpires">The password expires.</param>
        /// <param name="userDisabled">if set to <c>true</c> [user disabled].</param>
        /// <param name="userLockedOut">The user locked out.</param>
        /// <param name="userStarts">The user starts.</param>
        /// <param name="userExpires">The user expires.</param>
        /// <param name="courtesyTitle">The courtesy title.</param>
        /// <param name="firstName">First name of the user.</param>
        /// <param name="middleName">Name of the middle.</param>
        /// <param name="lastName">Name of the last.</param>
        /// <param name="jobTitle">The job title.</param>
        /// <param name="phone">The phone.</param>
        /// <param name="eMail">The e mail.</param>
        /// <param name="address1">The address1.</param>
        /// <param name="address2">The address2.</param>
        /// <param name="city">The city.</param>
        /// <param name="state">The state.</param>
        /// <param name="zipCode">The zip code.</param>
        /// <param name="sessionTimeout">The session timeout.</param>
        /// <param name="company">The company.</param>
        /// <param name="securityUserID">The security user ID.</param>
        /// <returns></returns>
        public ObjectResult<spMigrationUserInsertCommand_Result> spMigrationUserInsertCommand(int? parentID, DateTime? userCreated, string username, byte[] passwordHash, byte[] encryptedPassword, DateTime? passwordExpires, bool? userDisabled, DateTime? userLockedOut, DateTime? userStarts, DateTime? userExpires, string courtesyTitle, string firstName, string middleName, string lastName, int? jobTitle, string phone, string eMail, string address1, string address2, string city, string state, string zipCode, int? sessionTimeout, string company, int? securityUserID)
        {
            // Each of the twenty-five arguments below follows the same rule: a present value is
            // sent as is, and a missing one is sent as a database null typed by the CLR type
            // given.
            ObjectParameter parentIDParameter;

            if (parentID.HasValue)
            {
                parentIDParameter = new ObjectParameter("ParentID", parentID);
            }
            else
            {
                parentIDParameter = new ObjectParameter("ParentID", typeof(int));
            }


            ObjectParameter userCreatedParameter;

            if (userCreated.HasValue)
            {
                userCreatedParameter = new ObjectParameter("UserCreated", userCreated);
            }
            else
            {
                userCreatedParameter = new ObjectParameter("UserCreated", typeof(DateTime));
            }


            ObjectParameter usernameParameter;

            if (username != null)
            {
                usernameParameter = new ObjectParameter("Username", username);
            }
            else
            {
                usernameParameter = new ObjectParameter("Username", typeof(string));
            }


            ObjectParameter passwordHashParameter;

            if (passwordHash != null)
            {
                // The hash bytes are handed to the parameter as the caller's array; a null array
                // becomes a typed binary null rather than an empty value.
                passwordHashParameter = new ObjectParameter("PasswordHash", passwordHash);
            }
            else
            {
                passwordHashParameter = new ObjectParameter("PasswordHash", typeof(byte[]));
            }


            ObjectParameter encryptedPasswordParameter;

            if (encryptedPassword != null)
            {
                // A null encrypted password becomes a typed binary null, so null and an empty
                // array are sent differently.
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
                passwordExpiresParameter = new ObjectParameter("PasswordExpires", typeof(DateTime));
            }


            ObjectParameter userDisabledParameter;

            if (userDisabled.HasValue)
            {
                userDisabledParameter = new ObjectParameter("UserDisabled", userDisabled);
            }
            else
            {
                // A missing disabled flag is sent as a typed null, not as false, unlike the flags
                // in spLocationGetByLoginRightCodeTemp.
                userDisabledParameter = new ObjectParameter("UserDisabled", typeof(bool));
            }


            ObjectParameter userLockedOutParameter;

            if (userLockedOut.HasValue)
            {
                userLockedOutParameter = new ObjectParameter("UserLockedOut", userLockedOut);
            }
            else
            {
                // The locked-out value is a date, not a flag; a missing date is sent as a typed
                // null.
                userLockedOutParameter = new ObjectParameter("UserLockedOut", typeof(DateTime));
            }


            ObjectParameter userStartsParameter;

            if (userStarts.HasValue)
            {
                userStartsParameter = new ObjectParameter("UserStarts", userStarts);
            }
            else
            {
                userStartsParameter = new ObjectParameter("UserStarts", typeof(DateTime));
            }


            ObjectParameter userExpiresParameter;

            if (userExpires.HasValue)
            {
                userExpiresParameter = new ObjectParameter("UserExpires", userExpires);
            }
            else
            {
                userExpiresParameter = new ObjectParameter("UserExpires", typeof(DateTime));
            }


            ObjectParameter courtesyTitleParameter;

            if (courtesyTitle != null)
            {
                courtesyTitleParameter = new ObjectParameter("CourtesyTitle", courtesyTitle);
            }
            else
            {
                courtesyTitleParameter = new ObjectParameter("CourtesyTitle", typeof(string));
            }


            ObjectParameter firstNameParameter;

            if (firstName != null)
            {
                firstNameParameter = new ObjectParameter("FirstName", firstName);
            }
            else
            {
                firstNameParameter = new ObjectParameter("FirstName", typeof(string));
            }


            ObjectParameter middleNameParameter;

            if (middleName != null)
            {
                middleNameParameter = new ObjectParameter("MiddleName", middleName);
            }
            else
            {
                middleNameParameter = new ObjectParameter("MiddleName", typeof(string));
            }


            ObjectParameter lastNameParameter;

            if (lastName != null)
            {
                lastNameParameter = new ObjectParameter("LastName", lastName);
            }
            else
            {
                lastNameParameter = new ObjectParameter("LastName", typeof(string));
            }


            ObjectParameter jobTitleParameter;

            if (jobTitle.HasValue)
            {
                jobTitleParameter = new ObjectParameter("JobTitle", jobTitle);
            }
            else
            {
                // The job title is an integer here, so any mapping from text to this number must
                // be done before the call.
                jobTitleParameter = new ObjectParameter("JobTitle", typeof(int));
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


            ObjectParameter address1Parameter;

            if (address1 != null)
            {
                address1Parameter = new ObjectParameter("Address1", address1);
            }
            else
            {
                address1Parameter = new ObjectParameter("Address1", typeof(string));
            }


            ObjectParameter address2Parameter;

            if (address2 != null)
            {
                address2Parameter = new ObjectParameter("Address2", address2);
            }
            else
            {
                address2Parameter = new ObjectParameter("Address2", typeof(string));
            }


            ObjectParameter cityParameter;

            if (city != null)
            {
                cityParameter = new ObjectParameter("City", city);
            }
            else
            {
                cityParameter = new ObjectParameter("City", typeof(string));
            }


            ObjectParameter stateParameter;

            if (state != null)
            {
                stateParameter = new ObjectParameter("State", state);
            }
            else
            {
                stateParameter = new ObjectParameter("State", typeof(string));
            }


            ObjectParameter zipCodeParameter;

            if (zipCode != null)
            {
                zipCodeParameter = new ObjectParameter("ZipCode", zipCode);
            }
            else
            {
                zipCodeParameter = new ObjectParameter("ZipCode", typeof(string));
            }


            ObjectParameter sessionTimeoutParameter;

            if (sessionTimeout.HasValue)
            {
                sessionTimeoutParameter = new ObjectParameter("SessionTimeout", sessionTimeout);
            }
            else
            {
                // A missing session timeout is sent as a typed null, leaving any default to the
                // procedure.
                sessionTimeoutParameter = new ObjectParameter("SessionTimeout", typeof(int));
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


            ObjectParameter securityUserIDParameter;

            if (securityUserID.HasValue)
            {
                securityUserIDParameter = new ObjectParameter("SecurityUserID", securityUserID);
            }
            else
            {
                securityUserIDParameter = new ObjectParameter("SecurityUserID", typeof(int));
            }


            // All twenty-five parameters are named, so the order in this list does not affect
            // binding, but every name must match the function import.
            return base.ExecuteFunction<spMigrationUserInsertCommand_Result>("spMigrationUserInsertCommand", parentIDParameter, userCreatedParameter, usernameParameter, passwordHashParameter, encryptedPasswordParameter, passwordExpiresParameter, userDisabledParameter, userLockedOutParameter, userStartsParameter, userExpiresParameter, courtesyTitleParameter, firstNameParameter, middleNameParameter, lastNameParameter, jobTitleParameter, phoneParameter, eMailParameter, address1Parameter, address2Parameter, cityParameter, stateParameter, zipCodeParameter, sessionTimeoutParameter, companyParameter, securityUserIDParameter);
        }

        /// <summary>
        /// Executes the sp page ID select by page code and application code.
        /// </summary>
        /// <param name="pageCode">The page code.</param>
        /// <param name="applicationCode">The application code.</param>
        public void spPageIDSelectByPageCodeAndApplicationCode(string pageCode, string applicationCode)
        {
            // A null code is sent as a typed string null.
            var pageCodeParameter = pageCode != null ?
                new ObjectParameter("PageCode", pageCode) :
                new ObjectParameter("PageCode", typeof(string));

            var applicationCodeParameter = applicationCode != null ?
                new ObjectParameter("ApplicationCode", applicationCode) :
                new ObjectParameter("ApplicationCode", typeof(string));


            // The page ID this procedure selects is not returned to the caller, since the void
            // overload of ExecuteFunction discards results.
            base.ExecuteFunction("spPageIDSelectByPageCodeAndApplicationCode", pageCodeParameter, applicationCodeParameter);
        }

        /// <summary>
        /// Executes the sp page select by app ID.
        /// </summary>
        /// <param name="applicationID">The application ID.</param>
        /// <returns></returns>
        public ObjectResult<spPageSelectByAppID_Result> spPageSelectByAppID(int? applicationID)
        {
            ObjectParameter applicationIDParameter;

            if (applicationID.HasValue)
            {
                applicationIDParameter = new ObjectParameter("ApplicationID", applicationID);
            }
            else
            {
                // A missing application ID is sent as a typed int null.
                applicationIDParameter = new ObjectParameter("ApplicationID", typeof(int));
            }


            return base.ExecuteFunction<spPageSelectByAppID_Result>("spPageSelectByAppID", applicationIDParameter);
        }

        /// <summary>
        /// Executes the sp page update hit counter.
        /// </summary>
        /// <param name="pageID">The page ID.</param>
        public void spPageUpdateHitCounter(int? pageID)
        {
            // A missing page ID is sent as 0 rather than as a null.
            var pageIDParameter = pageID.HasValue ?
                new ObjectParameter("PageID", pageID) :
                new ObjectParameter("PageID", 0);


            // Any count or result from the procedure is ignored.
            base.ExecuteFunction("spPageUpdateHitCounter", pageIDParameter);
        }

        /// <summary>
        /// Executes the sp privilege select by application ID user ID.
        /// </summary>
        /// <param name="applicationID">The application ID.</param>
        /// <param name="userID">The user ID.</param>
        /// <returns></returns>
        public ObjectResult<spPrivilegeSelectByApplicationIDUserID_Result> spPrivilegeSelectByApplicationIDUserID(int? applicationID, int? userID)
        {
            ObjectParameter applicationIDParameter;

            if (applicationID.HasValue)
            {
                applicationIDParameter = new ObjectParameter("ApplicationID", applicationID);
            }
            else
            {
                // A missing application ID is sent as a typed null, not as 0.
                applicationIDParameter = new ObjectParameter("ApplicationID", typeof(int));
            }


            ObjectParameter userIDParameter;

            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }


            return base.ExecuteFunction<spPrivilegeSelectByApplicationIDUserID_Result>("spPrivilegeSelectByApplicationIDUserID", applicationIDParameter, userIDParameter);
        }

        /// <summary>
        /// Executes the sp privilege select by name.
        /// </summary>
        /// <param name="description">The description.</param>
        /// <returns></returns>
        public ObjectResult<spPrivilegeSelectByName_Result> spPrivilegeSelectByName(string description)
        {
            ObjectParameter descriptionParameter;

            if (description != null)
            {
                // The description is matched by the procedure; passing null sends a typed string
                // null.
                descriptionParameter = new ObjectParameter("Description", description);
            }
            else
            {
                descriptionParameter = new ObjectParameter("Description", typeof(string));
            }


            return base.ExecuteFunction<spPrivilegeSelectByName_Result>("spPrivilegeSelectByName", descriptionParameter);
        }

        /// <summary>
        /// Executes the sp RPT exception volume report.
        /// </summary>
        /// <returns></returns>
        public ObjectResult<spRPTExceptionVolumeReport_Result> spRPTExceptionVolumeReport()
        {
            // This takes no parameters; the result is a single-use reader over the report rows.
            return base.ExecuteFunction<spRPTExceptionVolumeReport_Result>("spRPTExceptionVolumeReport");
        }

        /// <summary>
        /// Executes the sp search code.
        /// </summary>
        /// <param name="string">The string.</param>
        /// <param name="name">The name.</param>
        /// <returns></returns>
        public ObjectResult<spSearchCode_Result> spSearchCode(string @string, string name)
        {
            ObjectParameter stringParameter;

            // The parameter is named "String"; the C# argument uses @string only because string is
            // a keyword.
            if (@string != null)
            {
                stringParameter = new ObjectParameter("String", @string);
            }
            else
            {
                stringParameter = new ObjectParameter("String", typeof(string));
            }


            ObjectParameter nameParameter;

            if (name != null)
            {
                nameParameter = new ObjectParameter("Name", name);
            }
            else
            {
                // A missing name is sent as a typed string null.
                nameParameter = new ObjectParameter("Name", typeof(string));
            }


            return base.ExecuteFunction<spSearchCode_Result>("spSearchCode", stringParameter, nameParameter);
        }

        /// <summary>
        /// Executes the sp select group ID by name.
        /// </summary>
        /// <param name="name">The name.</param>
        /// <returns></returns>
        public ObjectResult<Nullable<int>> spSelectGroupIDByName(string name)
        {
            ObjectParameter nameParameter;

            if (name != null)
            {
                nameParameter = new ObjectParameter("Name", name);
            }
            else
            {
                nameParameter = new ObjectParameter("Name", typeof(string));
            }


            // Each row is a nullable int, so a row may hold a null ID, and an unmatched name may
            // give no rows at all.
            return base.ExecuteFunction<Nullable<int>>("spSelectGroupIDByName", nameParameter);
        }

        /// <summary>
        /// Executes the sp select privilege ID by name.
        /// </summary>
        /// <param name="name">The name.</param>
        /// <returns></returns>
        public ObjectResult<Nullable<int>> spSelectPrivilegeIDByName(string name)
        {
            ObjectParameter nameParameter;

            if (name != null)
            {
                nameParameter = new ObjectParameter("Name", name);
            }
            else
            {
                nameParameter = new ObjectParameter("Name", typeof(string));
            }


            // As with group lookup, callers must handle both a null element and an empty result.
            return base.ExecuteFunction<Nullable<int>>("spSelectPrivilegeIDByName", nameParameter);
        }

        /// <summary>
        /// Executes the sp session exception select by session ID.
        /// </summary>
        /// <param name="sessionID">The session ID.</param>
        /// <returns></returns>
        public ObjectResult<spSessionExceptionSelectBySessionID_Result> spSessionExceptionSelectBySessionID(Guid? sessionID)
        {
            ObjectParameter sessionIDParameter;

            if (sessionID.HasValue)
            {
                sessionIDParameter = new ObjectParameter("SessionID", sessionID);
            }
            else
            {
                // A missing session ID is sent as a typed Guid null, not as an empty Guid.
                sessionIDParameter = new ObjectParameter("SessionID", typeof(Guid));
            }


            return base.ExecuteFunction<spSessionExceptionSelectBySessionID_Result>("spSessionExceptionSelectBySessionID", sessionIDParameter);
        }

        /// <summary>
        /// Executes the sp site get all.
        /// </summary>
        /// <returns></returns>
        public ObjectResult<spSiteGetAll_Result> spSiteGetAll()
        {
            // This takes no arguments and returns a single-use reader over all rows the procedure
            // yields.
            return base.ExecuteFunction<spSiteGetAll_Result>("spSiteGetAll");
        }

        /// <summary>
        /// Executes the sp site get by login.
        /// </summary>
        /// <param name="loginName">Name of the login.</param>
        /// <returns></returns>
        public ObjectResult<spSiteGetByLogin_Result> spSiteGetByLogin(string loginName)
        {
            ObjectParameter loginNameParameter;

            if (loginName != null)
            {
                loginNameParameter = new ObjectParameter("LoginName", loginName);
            }
            else
            {
                // A missing login name is sent as a typed string null.
                loginNameParameter = new ObjectParameter("LoginName", typeof(string));
            }


            return base.ExecuteFunction<spSiteGetByLogin_Result>("spSiteGetByLogin", loginNameParameter);
        }

        /// <summary>
        /// Executes the sp site get by login right code company ID.
        /// </summary>
        /// <param name="loginName">Name of the login.</param>
        /// <param name="rightCode">The right code.</param>
        /// <param name="companyID">The company ID.</param>
        public void spSiteGetByLoginRightCodeCompanyID(string loginName, string rightCode, int? companyID)
        {
            // A null login name is sent as a typed string null.
            var loginNameParameter = loginName != null ?
                new ObjectParameter("LoginName", loginName) :
                new ObjectParameter("LoginName", typeof(string));

            var rightCodeParameter = rightCode != null ?
                new ObjectParameter("RightCode", rightCode) :
                new ObjectParameter("RightCode", typeof(string));

            // A missing company ID is sent as 0, unlike spLocationGetByLoginRightCode, which sends
            // a typed null.
            var companyIDParameter = companyID.HasValue ?
                new ObjectParameter("CompanyID", companyID) :
                new ObjectParameter("CompanyID", 0);


            // The sites this procedure selects are not returned, since the void ExecuteFunction
            // overload discards them.
            base.ExecuteFunction("spSiteGetByLoginRightCodeCompanyID", loginNameParameter, rightCodeParameter, companyIDParameter);
        }

        /// <summary>
        /// Executes the sp state fetch.
        /// </summary>
        /// <param name="countryID">The country ID.</param>
        /// <returns></returns>
        public ObjectResult<spStateFetch_Result> spStateFetch(int? countryID)
        {
            ObjectParameter countryIDParameter;

            if (countryID.HasValue)
            {
                countryIDParameter = new ObjectParameter("CountryID", countryID);
            }
            else
            {
                // A missing country ID is sent as a typed int null.
                countryIDParameter = new ObjectParameter("CountryID", typeof(int));
            }


            return base.ExecuteFunction<spStateFetch_Result>("spStateFetch", countryIDParameter);
        }

        /// <summary>
        /// Executes the sp synch user password with old security.
        /// </summary>
        /// <param name="userName">Name of the user.</param>
        public void spSynchUserPasswordWithOldSecurity(string userName)
        {
            // A null user name is sent as a typed string null.
            var userNameParameter = userName != null ?
                new ObjectParameter("UserName", userName) :
                new ObjectParameter("UserName", typeof(string));


            // Nothing is returned, so the caller learns only of failure through an exception.
            base.ExecuteFunction("spSynchUserPasswordWithOldSecurity", userNameParameter);
        }

        /// <summary>
        /// Executes the sp sys right get by application ID user ID.
        /// </summary>
        /// <param name="applicationID">The application ID.</param>
        /// <param name="userID">The user ID.</param>
        /// <returns></returns>
        public ObjectResult<spSysRightGetByApplicationIDUserID_Result> spSysRightGetByApplicationIDUserID(int? applicationID, int? userID)
        {
            ObjectParameter applicationIDParameter;

            if (applicationID.HasValue)
            {
                applicationIDParameter = new ObjectParameter("ApplicationID", applicationID);
            }
            else
            {
                // A missing application ID is sent as a typed int null.
                applicationIDParameter = new ObjectParameter("ApplicationID", typeof(int));
            }


            ObjectParameter userIDParameter;

            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }


            // The ObjectResult is single-use and tied to this context.
            return base.ExecuteFunction<spSysRightGetByApplicationIDUserID_Result>("spSysRightGetByApplicationIDUserID", applicationIDParameter, userIDParameter);
        }

        /// <summary>
        /// Executes the sp sys right get by login right code.
        /// </summary>
        /// <param name="loginName">Name of the login.</param>
        /// <param name="rightCode">The right code.</param>
        public void spSysRightGetByLoginRightCode(string loginName, string rightCode)
        {
            // A null value is sent as a typed string null.
            var loginNameParameter = loginName != null ?
                new ObjectParameter("LoginName", loginName) :
                new ObjectParameter("LoginName", typeof(string));

            var rightCodeParameter = rightCode != null ?
                new ObjectParameter("RightCode", rightCode) :
                new ObjectParameter("RightCode", typeof(string));


            // Any rights the procedure selects are discarded by this void call.
            base.ExecuteFunction("spSysRightGetByLoginRightCode", loginNameParameter, rightCodeParameter);
        }

        /// <summary>
        /// Executes the sp sys role get all.
        /// </summary>
        /// <returns></returns>
        public ObjectResult<spSysRoleGetAll_Result> spSysRoleGetAll()
        {
            // This takes no arguments; enumerate the result once before the context is disposed.
            return base.ExecuteFunction<spSysRoleGetAll_Result>("spSysRoleGetAll");
        }

        /// <summary>
        /// Executes the sp update email by login name.
        /// </summary>
        /// <param name="emailAddress">The email address.</param>
        /// <param name="loginName">Name of the login.</param>
        public void spUpdateEmailByLoginName(string emailAddress, string loginName)
        {
            // A null email address is sent as a typed string null.
            var emailAddressParameter = emailAddress != null ?
                new ObjectParameter("EmailAddress", emailAddress) :
                new ObjectParameter("EmailAddress", typeof(string));

            // A null login name is sent as a typed string null.
            var loginNameParameter = loginName != null ?
                new ObjectParameter("LoginName", loginName) :
                new ObjectParameter("LoginName", typeof(string));


            base.ExecuteFunction("spUpdateEmailByLoginName", emailAddressParameter, loginNameParameter);
        }

        /// <summary>
        /// Executes the sp user change password.
        /// </summary>
        /// <param name="loginName">Name of the login.</param>
        /// <param name="oldPassword">The old password.</param>
        /// <param name="newPassword">The new password.</param>
        public void spUserChangePassword(string loginName, string oldPassword, string newPassword)
        {
            // Each of the three password-change arguments sends null as a typed string null.
            var loginNameParameter = loginName != null ?
                new ObjectParameter("LoginName", loginName) :
                new ObjectParameter("LoginName", typeof(string));

            var oldPasswordParameter = oldPassword != null ?
                new ObjectParameter("OldPassword", oldPassword) :
                new ObjectParameter("OldPassword", typeof(string));

            var newPasswordParameter = newPassword != null ?
                new ObjectParameter("NewPassword", newPassword) :
                new ObjectParameter("NewPassword", typeof(string));


            // The procedure's outcome is not returned; a failed check is seen by the caller only
            // if the procedure raises an error.
            base.ExecuteFunction("spUserChangePassword", loginNameParameter, oldPasswordParameter, newPasswordParameter);
        }

        /// <summary>
        /// Executes the sp user check admin.
        /// </summary>
        /// <param name="loginName">Name of the login.</param>
        public void spUserCheckAdmin(string loginName)
        {
            var loginNameParameter = loginName != null ?
                new ObjectParameter("LoginName", loginName) :
                new ObjectParameter("LoginName", typeof(string));


            // Whatever the procedure decides about admin rights is discarded by this void call.
            base.ExecuteFunction("spUserCheckAdmin", loginNameParameter);
        }

        /// <summary>
        /// Executes the sp user check password expire.
        /// </summary>
        /// <param name="loginName">Name of the login.</param>
        public void spUserCheckPasswordExpire(string loginName)
        {
            var loginNameParameter = loginName != null ?
                new ObjectParameter("LoginName", loginName) :
                new ObjectParameter("LoginName", typeof(string));


            // The expiry result is discarded, so this call reports nothing to the caller.
            base.ExecuteFunction("spUserCheckPasswordExpire", loginNameParameter);
        }

        /// <summary>
        /// Executes the sp user company ID by login name.
        /// </summary>
        /// <param name="loginName">Name of the login.</param>
        /// <param name="companyID">The company ID.</param>
        public void spUserCompanyIDByLoginName(string loginName, int? companyID)
        {
            var loginNameParameter = loginName != null ?
                new ObjectParameter("LoginName", loginName) :
                new ObjectParameter("LoginName", typeof(string));

            // A missing company ID is sent as 0 rather than as a null.
            var companyIDParameter = companyID.HasValue ?
                new ObjectParameter("CompanyID", companyID) :
                new ObjectParameter("CompanyID", 0);


            // Nothing is returned, so any company ID the procedure works out is discarded.
            base.ExecuteFunction("spUserCompanyIDByLoginName", loginNameParameter, companyIDParameter);
        }

        /// <summary>
        /// Executes the sp user default page insert.
        /// </summary>
        /// <param name="fdUserID">The fd user ID.</param>
        /// <param name="fdApplicationID">The fd application ID.</param>
        /// <param name="fdPageID">The fd page ID.</param>
        public void spUserDefaultPageInsert(int? fdUserID, int? fdApplicationID, int? fdPageID)
        {
            // Each of the three IDs falls back to 0 when missing, so the procedure cannot tell a
            // null ID from an explicit 0.
            var fdUserIDParameter = fdUserID.HasValue ?
                new ObjectParameter("fdUserID", fdUserID) :
                new ObjectParameter("fdUserID", 0);

            var fdApplicationIDParameter = fdApplicationID.HasValue ?
                new ObjectParameter("fdApplicationID", fdApplicationID) :
                new ObjectParameter("fdApplicationID", 0);

            var fdPageIDParameter = fdPageID.HasValue ?
                new ObjectParameter("fdPageID", fdPageID) :
                new ObjectParameter("fdPageID", 0);


            // Nothing is returned; a duplicate or invalid insert shows only as an exception from
            // the procedure.
            base.ExecuteFunction("spUserDefaultPageInsert", fdUserIDParameter, fdApplicationIDParameter, fdPageIDParameter);
        }
    }
}

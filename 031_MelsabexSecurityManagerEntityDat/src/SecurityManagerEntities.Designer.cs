namespace Melsabex.SecurityManager.EntityDataModel {
    
    
    /// <summary>
    /// No Metadata Documentation available.
    /// </summary>
    public partial class SecurityManagerEntities : global::System.Data.Objects.ObjectContext {
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<global::Melsabex.SecurityManager.Entity.UserInsertCommand_Result> UserInsertCommand(global::System.Nullable<int> parentID, global::System.Nullable<global::System.DateTime> userCreated, string username, byte[] passwordHash, byte[] encryptedPassword, global::System.Nullable<global::System.DateTime> passwordExpires, global::System.Nullable<bool> userDisabled, global::System.Nullable<global::System.DateTime> userLockedOut, global::System.Nullable<global::System.DateTime> userStarts, global::System.Nullable<global::System.DateTime> userExpires, string courtesyTitle, string firstName, string middleName, string lastName, global::System.Nullable<int> jobTitle, string phone, string eMail, string address1, string address2, string city, string state, string zipCode, global::System.Nullable<int> sessionTimeout, string company, string country, string comments, string domainUserName) {
            global::System.Data.Objects.ObjectParameter parentIDParameter;
            if (parentID.HasValue)
            {
                parentIDParameter = new global::System.Data.Objects.ObjectParameter("ParentID", parentID);
            }
            else
            {
                parentIDParameter = new global::System.Data.Objects.ObjectParameter("ParentID", typeof(global::System.Int32));
            }
    
            global::System.Data.Objects.ObjectParameter userCreatedParameter;
            if (userCreated.HasValue)
            {
                userCreatedParameter = new global::System.Data.Objects.ObjectParameter("UserCreated", userCreated);
            }
            else
            {
                userCreatedParameter = new global::System.Data.Objects.ObjectParameter("UserCreated", typeof(global::System.DateTime));
            }
    
            global::System.Data.Objects.ObjectParameter usernameParameter;
            if (username != null)
            {
                usernameParameter = new global::System.Data.Objects.ObjectParameter("Username", username);
            }
            else
            {
                usernameParameter = new global::System.Data.Objects.ObjectParameter("Username", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter passwordHashParameter;
            if (passwordHash != null)
            {
                passwordHashParameter = new global::System.Data.Objects.ObjectParameter("PasswordHash", passwordHash);
            }
            else
            {
                passwordHashParameter = new global::System.Data.Objects.ObjectParameter("PasswordHash", typeof(byte[]));
            }
    
            global::System.Data.Objects.ObjectParameter encryptedPasswordParameter;
            if (encryptedPassword != null)
            {
                encryptedPasswordParameter = new global::System.Data.Objects.ObjectParameter("EncryptedPassword", encryptedPassword);
            }
            else
            {
                encryptedPasswordParameter = new global::System.Data.Objects.ObjectParameter("EncryptedPassword", typeof(byte[]));
            }
    
            global::System.Data.Objects.ObjectParameter passwordExpiresParameter;
            if (passwordExpires.HasValue)
            {
                passwordExpiresParameter = new global::System.Data.Objects.ObjectParameter("PasswordExpires", passwordExpires);
            }
            else
            {
                passwordExpiresParameter = new global::System.Data.Objects.ObjectParameter("PasswordExpires", typeof(global::System.DateTime));
            }
    
            global::System.Data.Objects.ObjectParameter userDisabledParameter;
            if (userDisabled.HasValue)
            {
                userDisabledParameter = new global::System.Data.Objects.ObjectParameter("UserDisabled", userDisabled);
            }
            else
            {
                userDisabledParameter = new global::System.Data.Objects.ObjectParameter("UserDisabled", typeof(bool));
            }
    
            global::System.Data.Objects.ObjectParameter userLockedOutParameter;
            if (userLockedOut.HasValue)
            {
                userLockedOutParameter = new global::System.Data.Objects.ObjectParameter("UserLockedOut", userLockedOut);
            }
            else
            {
                userLockedOutParameter = new global::System.Data.Objects.ObjectParameter("UserLockedOut", typeof(global::System.DateTime));
            }
    
            global::System.Data.Objects.ObjectParameter userStartsParameter;
            if (userStarts.HasValue)
            {
                userStartsParameter = new global::System.Data.Objects.ObjectParameter("UserStarts", userStarts);
            }
            else
            {
                userStartsParameter = new global::System.Data.Objects.ObjectParameter("UserStarts", typeof(global::System.DateTime));
            }
    
            global::System.Data.Objects.ObjectParameter userExpiresParameter;
            if (userExpires.HasValue)
            {
                userExpiresParameter = new global::System.Data.Objects.ObjectParameter("UserExpires", userExpires);
            }
            else
            {
                userExpiresParameter = new global::System.Data.Objects.ObjectParameter("UserExpires", typeof(global::System.DateTime));
            }
    
            global::System.Data.Objects.ObjectParameter courtesyTitleParameter;
            if (courtesyTitle != null)
            {
                courtesyTitleParameter = new global::System.Data.Objects.ObjectParameter("CourtesyTitle", courtesyTitle);
            }
            else
            {
                courtesyTitleParameter = new global::System.Data.Objects.ObjectParameter("CourtesyTitle", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter firstNameParameter;
            if (firstName != null)
            {
                firstNameParameter = new global::System.Data.Objects.ObjectParameter("FirstName", firstName);
            }
            else
            {
                firstNameParameter = new global::System.Data.Objects.ObjectParameter("FirstName", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter middleNameParameter;
            if (middleName != null)
            {
                middleNameParameter = new global::System.Data.Objects.ObjectParameter("MiddleName", middleName);
            }
            else
            {
                middleNameParameter = new global::System.Data.Objects.ObjectParameter("MiddleName", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter lastNameParameter;
            if (lastName != null)
            {
                lastNameParameter = new global::System.Data.Objects.ObjectParameter("LastName", lastName);
            }
            else
            {
                lastNameParameter = new global::System.Data.Objects.ObjectParameter("LastName", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter jobTitleParameter;
            if (jobTitle.HasValue)
            {
                jobTitleParameter = new global::System.Data.Objects.ObjectParameter("JobTitle", jobTitle);
            }
            else
            {
                jobTitleParameter = new global::System.Data.Objects.ObjectParameter("JobTitle", typeof(int));
            }
    
            global::System.Data.Objects.ObjectParameter phoneParameter;
            if (phone != null)
            {
                phoneParameter = new global::System.Data.Objects.ObjectParameter("Phone", phone);
            }
            else
            {
                phoneParameter = new global::System.Data.Objects.ObjectParameter("Phone", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter eMailParameter;
            if (eMail != null)
            {
                eMailParameter = new global::System.Data.Objects.ObjectParameter("EMail", eMail);
            }
            else
            {
                eMailParameter = new global::System.Data.Objects.ObjectParameter("EMail", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter address1Parameter;
            if (address1 != null)
            {
                address1Parameter = new global::System.Data.Objects.ObjectParameter("Address1", address1);
            }
            else
            {
                address1Parameter = new global::System.Data.Objects.ObjectParameter("Address1", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter address2Parameter;
            if (address2 != null)
            {
                address2Parameter = new global::System.Data.Objects.ObjectParameter("Address2", address2);
            }
            else
            {
                address2Parameter = new global::System.Data.Objects.ObjectParameter("Address2", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter cityParameter;
            if (city != null)
            {
                cityParameter = new global::System.Data.Objects.ObjectParameter("City", city);
            }
            else
            {
                cityParameter = new global::System.Data.Objects.ObjectParameter("City", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter stateParameter;
            if (state != null)
            {
                stateParameter = new global::System.Data.Objects.ObjectParameter("State", state);
            }
            else
            {
                stateParameter = new global::System.Data.Objects.ObjectParameter("State", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter zipCodeParameter;
            if (zipCode != null)
            {
                zipCodeParameter = new global::System.Data.Objects.ObjectParameter("ZipCode", zipCode);
            }
            else
            {
                zipCodeParameter = new global::System.Data.Objects.ObjectParameter("ZipCode", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter sessionTimeoutParameter;
            if (sessionTimeout.HasValue)
            {
                sessionTimeoutParameter = new global::System.Data.Objects.ObjectParameter("SessionTimeout", sessionTimeout);
            }
            else
            {
                sessionTimeoutParameter = new global::System.Data.Objects.ObjectParameter("SessionTimeout", typeof(int));
            }
    
            global::System.Data.Objects.ObjectParameter companyParameter;
            if (company != null)
            {
                companyParameter = new global::System.Data.Objects.ObjectParameter("Company", company);
            }
            else
            {
                companyParameter = new global::System.Data.Objects.ObjectParameter("Company", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter countryParameter;
            if (country != null)
            {
                countryParameter = new global::System.Data.Objects.ObjectParameter("Country", country);
            }
            else
            {
                countryParameter = new global::System.Data.Objects.ObjectParameter("Country", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter commentsParameter;
            if (comments != null)
            {
                commentsParameter = new global::System.Data.Objects.ObjectParameter("Comments", comments);
            }
            else
            {
                commentsParameter = new global::System.Data.Objects.ObjectParameter("Comments", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter domainUserNameParameter;
            if (domainUserName != null)
            {
                domainUserNameParameter = new global::System.Data.Objects.ObjectParameter("DomainUserName", domainUserName);
            }
            else
            {
                domainUserNameParameter = new global::System.Data.Objects.ObjectParameter("DomainUserName", typeof(string));
            }
    
            return base.ExecuteFunction<global::Melsabex.SecurityManager.Entity.UserInsertCommand_Result>("UserInsertCommand", parentIDParameter, userCreatedParameter, usernameParameter, passwordHashParameter, encryptedPasswordParameter, passwordExpiresParameter, userDisabledParameter, userLockedOutParameter, userStartsParameter, userExpiresParameter, courtesyTitleParameter, firstNameParameter, middleNameParameter, lastNameParameter, jobTitleParameter, phoneParameter, eMailParameter, address1Parameter, address2Parameter, cityParameter, stateParameter, zipCodeParameter, sessionTimeoutParameter, companyParameter, countryParameter, commentsParameter, domainUserNameParameter);
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public void UserPrivilegeXRefDeleteCommand(global::System.Nullable<int> userID, global::System.Nullable<int> privilegeType, global::System.Nullable<int> applicationID, string deleteBy) {
            global::System.Data.Objects.ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new global::System.Data.Objects.ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new global::System.Data.Objects.ObjectParameter("UserID", 0);
            }
    
            global::System.Data.Objects.ObjectParameter privilegeTypeParameter;
            if (privilegeType.HasValue)
            {
                privilegeTypeParameter = new global::System.Data.Objects.ObjectParameter("PrivilegeType", privilegeType);
            }
            else
            {
                privilegeTypeParameter = new global::System.Data.Objects.ObjectParameter("PrivilegeType", 0);
            }
    
            global::System.Data.Objects.ObjectParameter applicationIDParameter;
            if (applicationID.HasValue)
            {
                applicationIDParameter = new global::System.Data.Objects.ObjectParameter("ApplicationID", applicationID);
            }
            else
            {
                applicationIDParameter = new global::System.Data.Objects.ObjectParameter("ApplicationID", 0);
            }
    
            global::System.Data.Objects.ObjectParameter deleteByParameter;
            if (deleteBy != null)
            {
                deleteByParameter = new global::System.Data.Objects.ObjectParameter("DeleteBy", deleteBy);
            }
            else
            {
                deleteByParameter = new global::System.Data.Objects.ObjectParameter("DeleteBy", typeof(string));
            }
    
            base.ExecuteFunction("UserPrivilegeXRefDeleteCommand", userIDParameter, privilegeTypeParameter, applicationIDParameter, deleteByParameter);
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<global::Melsabex.SecurityManager.Entity.UserSelectCommand_Result> UserSelectCommand(global::System.Nullable<int> userID) {
            global::System.Data.Objects.ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new global::System.Data.Objects.ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new global::System.Data.Objects.ObjectParameter("UserID", typeof(int));
            }
    
            return base.ExecuteFunction<global::Melsabex.SecurityManager.Entity.UserSelectCommand_Result>("UserSelectCommand", userIDParameter);
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<global::Melsabex.SecurityManager.Entity.UsersExcludeAdminByPrivilegeSelect_Result> UsersExcludeAdminByPrivilegeSelect(string privilegeIDs) {
            global::System.Data.Objects.ObjectParameter privilegeIDsParameter;
            if (privilegeIDs != null)
            {
                privilegeIDsParameter = new global::System.Data.Objects.ObjectParameter("PrivilegeIDs", privilegeIDs);
            }
            else
            {
                privilegeIDsParameter = new global::System.Data.Objects.ObjectParameter("PrivilegeIDs", typeof(string));
            }
    
            return base.ExecuteFunction<global::Melsabex.SecurityManager.Entity.UsersExcludeAdminByPrivilegeSelect_Result>("UsersExcludeAdminByPrivilegeSelect", privilegeIDsParameter);
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> UserUpdateCommand(global::System.Nullable<int> userID, global::System.Nullable<int> parentID, string username, byte[] passwordHash, byte[] encryptedPassword, global::System.Nullable<global::System.DateTime> passwordExpires, global::System.Nullable<bool> userDisabled, global::System.Nullable<global::System.DateTime> userLockedOut, global::System.Nullable<global::System.DateTime> userStarts, global::System.Nullable<global::System.DateTime> userExpires, string courtesyTitle, string firstName, string middleName, string lastName, global::System.Nullable<int> jobTitle, string phone, string eMail, string address1, string address2, string city, string state, string zipCode, global::System.Nullable<int> sessionTimeout, string company, string country, string comments, string domainUserName) {
            global::System.Data.Objects.ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new global::System.Data.Objects.ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new global::System.Data.Objects.ObjectParameter("UserID", typeof(int));
            }
    
            global::System.Data.Objects.ObjectParameter parentIDParameter;
            if (parentID.HasValue)
            {
                parentIDParameter = new global::System.Data.Objects.ObjectParameter("ParentID", parentID);
            }
            else
            {
                parentIDParameter = new global::System.Data.Objects.ObjectParameter("ParentID", typeof(int));
            }
    
            global::System.Data.Objects.ObjectParameter usernameParameter;
            if (username != null)
            {
                usernameParameter = new global::System.Data.Objects.ObjectParameter("Username", username);
            }
            else
            {
                usernameParameter = new global::System.Data.Objects.ObjectParameter("Username", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter passwordHashParameter;
            if (passwordHash != null)
            {
                passwordHashParameter = new global::System.Data.Objects.ObjectParameter("PasswordHash", passwordHash);
            }
            else
            {
                passwordHashParameter = new global::System.Data.Objects.ObjectParameter("PasswordHash", typeof(byte[]));
            }
    
            global::System.Data.Objects.ObjectParameter encryptedPasswordParameter;
            if (encryptedPassword != null)
            {
                encryptedPasswordParameter = new global::System.Data.Objects.ObjectParameter("EncryptedPassword", encryptedPassword);
            }
            else
            {
                encryptedPasswordParameter = new global::System.Data.Objects.ObjectParameter("EncryptedPassword", typeof(byte[]));
            }
    
            global::System.Data.Objects.ObjectParameter passwordExpiresParameter;
            if (passwordExpires.HasValue)
            {
                passwordExpiresParameter = new global::System.Data.Objects.ObjectParameter("PasswordExpires", passwordExpires);
            }
            else
            {
                passwordExpiresParameter = new global::System.Data.Objects.ObjectParameter("PasswordExpires", typeof(global::System.DateTime));
            }
    
            global::System.Data.Objects.ObjectParameter userDisabledParameter;
            if (userDisabled.HasValue)
            {
                userDisabledParameter = new global::System.Data.Objects.ObjectParameter("UserDisabled", userDisabled);
            }
            else
            {
                userDisabledParameter = new global::System.Data.Objects.ObjectParameter("UserDisabled", typeof(bool));
            }
    
            global::System.Data.Objects.ObjectParameter userLockedOutParameter;
            if (userLockedOut.HasValue)
            {
                userLockedOutParameter = new global::System.Data.Objects.ObjectParameter("UserLockedOut", userLockedOut);
            }
            else
            {
                userLockedOutParameter = new global::System.Data.Objects.ObjectParameter("UserLockedOut", typeof(global::System.DateTime));
            }
    
            global::System.Data.Objects.ObjectParameter userStartsParameter;
            if (userStarts.HasValue)
            {
                userStartsParameter = new global::System.Data.Objects.ObjectParameter("UserStarts", userStarts);
            }
            else
            {
                userStartsParameter = new global::System.Data.Objects.ObjectParameter("UserStarts", typeof(global::System.DateTime));
            }
    
            global::System.Data.Objects.ObjectParameter userExpiresParameter;
            if (userExpires.HasValue)
            {
                userExpiresParameter = new global::System.Data.Objects.ObjectParameter("UserExpires", userExpires);
            }
            else
            {
                userExpiresParameter = new global::System.Data.Objects.ObjectParameter("UserExpires", typeof(global::System.DateTime));
            }
    
            global::System.Data.Objects.ObjectParameter courtesyTitleParameter;
            if (courtesyTitle != null)
            {
                courtesyTitleParameter = new global::System.Data.Objects.ObjectParameter("CourtesyTitle", courtesyTitle);
            }
            else
            {
                courtesyTitleParameter = new global::System.Data.Objects.ObjectParameter("CourtesyTitle", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter firstNameParameter;
            if (firstName != null)
            {
                firstNameParameter = new global::System.Data.Objects.ObjectParameter("FirstName", firstName);
            }
            else
            {
                firstNameParameter = new global::System.Data.Objects.ObjectParameter("FirstName", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter middleNameParameter;
            if (middleName != null)
            {
                middleNameParameter = new global::System.Data.Objects.ObjectParameter("MiddleName", middleName);
            }
            else
            {
                middleNameParameter = new global::System.Data.Objects.ObjectParameter("MiddleName", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter lastNameParameter;
            if (lastName != null)
            {
                lastNameParameter = new global::System.Data.Objects.ObjectParameter("LastName", lastName);
            }
            else
            {
                lastNameParameter = new global::System.Data.Objects.ObjectParameter("LastName", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter jobTitleParameter;
            if (jobTitle.HasValue)
            {
                jobTitleParameter = new global::System.Data.Objects.ObjectParameter("JobTitle", jobTitle);
            }
            else
            {
                jobTitleParameter = new global::System.Data.Objects.ObjectParameter("JobTitle", typeof(int));
            }
    
            global::System.Data.Objects.ObjectParameter phoneParameter;
            if (phone != null)
            {
                phoneParameter = new global::System.Data.Objects.ObjectParameter("Phone", phone);
            }
            else
            {
                phoneParameter = new global::System.Data.Objects.ObjectParameter("Phone", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter eMailParameter;
            if (eMail != null)
            {
                eMailParameter = new global::System.Data.Objects.ObjectParameter("EMail", eMail);
            }
            else
            {
                eMailParameter = new global::System.Data.Objects.ObjectParameter("EMail", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter address1Parameter;
            if (address1 != null)
            {
                address1Parameter = new global::System.Data.Objects.ObjectParameter("Address1", address1);
            }
            else
            {
                address1Parameter = new global::System.Data.Objects.ObjectParameter("Address1", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter address2Parameter;
            if (address2 != null)
            {
                address2Parameter = new global::System.Data.Objects.ObjectParameter("Address2", address2);
            }
            else
            {
                address2Parameter = new global::System.Data.Objects.ObjectParameter("Address2", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter cityParameter;
            if (city != null)
            {
                cityParameter = new global::System.Data.Objects.ObjectParameter("City", city);
            }
            else
            {
                cityParameter = new global::System.Data.Objects.ObjectParameter("City", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter stateParameter;
            if (state != null)
            {
                stateParameter = new global::System.Data.Objects.ObjectParameter("State", state);
            }
            else
            {
                stateParameter = new global::System.Data.Objects.ObjectParameter("State", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter zipCodeParameter;
            if (zipCode != null)
            {
                zipCodeParameter = new global::System.Data.Objects.ObjectParameter("ZipCode", zipCode);
            }
            else
            {
                zipCodeParameter = new global::System.Data.Objects.ObjectParameter("ZipCode", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter sessionTimeoutParameter;
            if (sessionTimeout.HasValue)
            {
                sessionTimeoutParameter = new global::System.Data.Objects.ObjectParameter("SessionTimeout", sessionTimeout);
            }
            else
            {
                sessionTimeoutParameter = new global::System.Data.Objects.ObjectParameter("SessionTimeout", typeof(int));
            }
    
            global::System.Data.Objects.ObjectParameter companyParameter;
            if (company != null)
            {
                companyParameter = new global::System.Data.Objects.ObjectParameter("Company", company);
            }
            else
            {
                companyParameter = new global::System.Data.Objects.ObjectParameter("Company", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter countryParameter;
            if (country != null)
            {
                countryParameter = new global::System.Data.Objects.ObjectParameter("Country", country);
            }
            else
            {
                countryParameter = new global::System.Data.Objects.ObjectParameter("Country", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter commentsParameter;
            if (comments != null)
            {
                commentsParameter = new global::System.Data.Objects.ObjectParameter("Comments", comments);
            }
            else
            {
                commentsParameter = new global::System.Data.Objects.ObjectParameter("Comments", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter domainUserNameParameter;
            if (domainUserName != null)
            {
                domainUserNameParameter = new global::System.Data.Objects.ObjectParameter("DomainUserName", domainUserName);
            }
            else
            {
                domainUserNameParameter = new global::System.Data.Objects.ObjectParameter("DomainUserName", typeof(string));
            }
    
            return base.ExecuteFunction<global::System.Nullable<int>>("UserUpdateCommand", userIDParameter, parentIDParameter, usernameParameter, passwordHashParameter, encryptedPasswordParameter, passwordExpiresParameter, userDisabledParameter, userLockedOutParameter, userStartsParameter, userExpiresParameter, courtesyTitleParameter, firstNameParameter, middleNameParameter, lastNameParameter, jobTitleParameter, phoneParameter, eMailParameter, address1Parameter, address2Parameter, cityParameter, stateParameter, zipCodeParameter, sessionTimeoutParameter, companyParameter, countryParameter, commentsParameter, domainUserNameParameter);
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public void UserUpdatePassword(global::System.Nullable<int> userID, byte[] passwordHash, byte[] encryptedPassword, global::System.Nullable<global::System.DateTime> passwordExpires) {
            global::System.Data.Objects.ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new global::System.Data.Objects.ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new global::System.Data.Objects.ObjectParameter("UserID", 0);
            }
    
            global::System.Data.Objects.ObjectParameter passwordHashParameter;
            if (passwordHash != null)
            {
                passwordHashParameter = new global::System.Data.Objects.ObjectParameter("PasswordHash", passwordHash);
            }
            else
            {
                passwordHashParameter = new global::System.Data.Objects.ObjectParameter("PasswordHash", typeof(byte[]));
            }
    
            global::System.Data.Objects.ObjectParameter encryptedPasswordParameter;
            if (encryptedPassword != null)
            {
                encryptedPasswordParameter = new global::System.Data.Objects.ObjectParameter("EncryptedPassword", encryptedPassword);
            }
            else
            {
                encryptedPasswordParameter = new global::System.Data.Objects.ObjectParameter("EncryptedPassword", typeof(byte[]));
            }
    
            global::System.Data.Objects.ObjectParameter passwordExpiresParameter;
            if (passwordExpires.HasValue)
            {
                passwordExpiresParameter = new global::System.Data.Objects.ObjectParameter("PasswordExpires", passwordExpires);
            }
            else
            {
                passwordExpiresParameter = new global::System.Data.Objects.ObjectParameter("PasswordExpires", typeof(global::System.DateTime));
            }
    
            base.ExecuteFunction("UserUpdatePassword", userIDParameter, passwordHashParameter, encryptedPasswordParameter, passwordExpiresParameter);
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<global::Melsabex.SecurityManager.Entity.GetGroupsByPrivilegeID_Result> GetGroupsByPrivilegeID(global::System.Nullable<int> privilegeID) {
            global::System.Data.Objects.ObjectParameter privilegeIDParameter;
            if (privilegeID.HasValue)
            {
                privilegeIDParameter = new global::System.Data.Objects.ObjectParameter("PrivilegeID", privilegeID);
            }
            else
            {
                privilegeIDParameter = new global::System.Data.Objects.ObjectParameter("PrivilegeID", typeof(int));
            }
    
            return base.ExecuteFunction<global::Melsabex.SecurityManager.Entity.GetGroupsByPrivilegeID_Result>("GetGroupsByPrivilegeID", privilegeIDParameter);
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<global::Melsabex.SecurityManager.Entity.GetUsersByPrivilegeID_Result> GetUsersByPrivilegeID(global::System.Nullable<int> privilegeID) {
            global::System.Data.Objects.ObjectParameter privilegeIDParameter;
            if (privilegeID.HasValue)
            {
                privilegeIDParameter = new global::System.Data.Objects.ObjectParameter("PrivilegeID", privilegeID);
            }
            else
            {
                privilegeIDParameter = new global::System.Data.Objects.ObjectParameter("PrivilegeID", typeof(int));
            }
    
            return base.ExecuteFunction<global::Melsabex.SecurityManager.Entity.GetUsersByPrivilegeID_Result>("GetUsersByPrivilegeID", privilegeIDParameter);
        }

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> spPrivilegeInsert(global::System.Nullable<int> parentID, string name, string description, global::System.Nullable<int> privilegeType, global::System.Nullable<bool> @default, global::System.Nullable<int> applicationID, string privilegeCode)
        {
            global::System.Data.Objects.ObjectParameter parentIDParameter;
            if (parentID.HasValue)
            {
                parentIDParameter = new global::System.Data.Objects.ObjectParameter("ParentID", parentID);
            }
            else
            {
                parentIDParameter = new global::System.Data.Objects.ObjectParameter("ParentID", typeof(int));
            }
    
            global::System.Data.Objects.ObjectParameter nameParameter;
            if (name != null)
            {
                nameParameter = new global::System.Data.Objects.ObjectParameter("Name", name);
            }
            else
            {
                nameParameter = new global::System.Data.Objects.ObjectParameter("Name", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter descriptionParameter;
            if (description != null)
            {
                descriptionParameter = new global::System.Data.Objects.ObjectParameter("Description", description);
            }
            else
            {
                descriptionParameter = new global::System.Data.Objects.ObjectParameter("Description", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter privilegeTypeParameter;
            if (privilegeType.HasValue)
            {
                privilegeTypeParameter = new global::System.Data.Objects.ObjectParameter("PrivilegeType", privilegeType);
            }
            else
            {
                privilegeTypeParameter = new global::System.Data.Objects.ObjectParameter("PrivilegeType", typeof(int));
            }
    
            global::System.Data.Objects.ObjectParameter defaultParameter;
            if (@default.HasValue)
            {
                defaultParameter = new global::System.Data.Objects.ObjectParameter("Default", @default);
            }
            else
            {
                defaultParameter = new global::System.Data.Objects.ObjectParameter("Default", typeof(bool));
            }
    
            global::System.Data.Objects.ObjectParameter applicationIDParameter;
            if (applicationID.HasValue)
            {
                applicationIDParameter = new global::System.Data.Objects.ObjectParameter("ApplicationID", applicationID);
            }
            else
            {
                applicationIDParameter = new global::System.Data.Objects.ObjectParameter("ApplicationID", typeof(int));
            }
    
            global::System.Data.Objects.ObjectParameter privilegeCodeParameter;
            if (privilegeCode != null)
            {
                privilegeCodeParameter = new global::System.Data.Objects.ObjectParameter("PrivilegeCode", privilegeCode);
            }
            else
            {
                privilegeCodeParameter = new global::System.Data.Objects.ObjectParameter("PrivilegeCode", typeof(string));
            }
    
            return base.ExecuteFunction<global::System.Nullable<int>>("spPrivilegeInsert", parentIDParameter, nameParameter, descriptionParameter, privilegeTypeParameter, defaultParameter, applicationIDParameter, privilegeCodeParameter);
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> spPrivilegeUpdate(global::System.Nullable<int> privilegeID, global::System.Nullable<int> parentID, string name, string description, global::System.Nullable<int> privilegeType, global::System.Nullable<bool> @default, global::System.Nullable<int> applicationID, string privilegeCode)
        {
            global::System.Data.Objects.ObjectParameter privilegeIDParameter;
            if (privilegeID.HasValue)
            {
                privilegeIDParameter = new global::System.Data.Objects.ObjectParameter("PrivilegeID", privilegeID);
            }
            else
            {
                privilegeIDParameter = new global::System.Data.Objects.ObjectParameter("PrivilegeID", typeof(int));
            }
    
            global::System.Data.Objects.ObjectParameter parentIDParameter;
            if (parentID.HasValue)
            {
                parentIDParameter = new global::System.Data.Objects.ObjectParameter("ParentID", parentID);
            }
            else
            {
                parentIDParameter = new global::System.Data.Objects.ObjectParameter("ParentID", typeof(int));
            }
    
            global::System.Data.Objects.ObjectParameter nameParameter;
            if (name != null)
            {
                nameParameter = new global::System.Data.Objects.ObjectParameter("Name", name);
            }
            else
            {
                nameParameter = new global::System.Data.Objects.ObjectParameter("Name", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter descriptionParameter;
            if (description != null)
            {
                descriptionParameter = new global::System.Data.Objects.ObjectParameter("Description", description);
            }
            else
            {
                descriptionParameter = new global::System.Data.Objects.ObjectParameter("Description", typeof(string));
            }
    
            global::System.Data.Objects.ObjectParameter privilegeTypeParameter;
            if (privilegeType.HasValue)
            {
                privilegeTypeParameter = new global::System.Data.Objects.ObjectParameter("PrivilegeType", privilegeType);
            }
            else
            {
                privilegeTypeParameter = new global::System.Data.Objects.ObjectParameter("PrivilegeType", typeof(int));
            }
    
            global::System.Data.Objects.ObjectParameter defaultParameter;
            if (@default.HasValue)
            {
                defaultParameter = new global::System.Data.Objects.ObjectParameter("Default", @default);
            }
            else
            {
                defaultParameter = new global::System.Data.Objects.ObjectParameter("Default", typeof(bool));
            }
    
            global::System.Data.Objects.ObjectParameter applicationIDParameter;
            if (applicationID.HasValue)
            {
                applicationIDParameter = new global::System.Data.Objects.ObjectParameter("ApplicationID", applicationID);
            }
            else
            {
                applicationIDParameter = new global::System.Data.Objects.ObjectParameter("ApplicationID", typeof(int));
            }
    
            global::System.Data.Objects.ObjectParameter privilegeCodeParameter;
            if (privilegeCode != null)
            {
                privilegeCodeParameter = new global::System.Data.Objects.ObjectParameter("PrivilegeCode", privilegeCode);
            }
            else
            {
                privilegeCodeParameter = new global::System.Data.Objects.ObjectParameter("PrivilegeCode", typeof(string));
            }
    
            return base.ExecuteFunction<global::System.Nullable<int>>("spPrivilegeUpdate", privilegeIDParameter, parentIDParameter, nameParameter, descriptionParameter, privilegeTypeParameter, defaultParameter, applicationIDParameter, privilegeCodeParameter);
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<global::Melsabex.SecurityManager.Entity.spMenuGetbyPageID_Result> spMenuGetbyPageID(global::System.Nullable<int> pageID) {
            global::System.Data.Objects.ObjectParameter pageIDParameter;
            if (pageID.HasValue)
            {
                pageIDParameter = new global::System.Data.Objects.ObjectParameter("PageID", pageID);
            }
            else
            {
                pageIDParameter = new global::System.Data.Objects.ObjectParameter("PageID", typeof(int));
            }
    
            return base.ExecuteFunction<global::Melsabex.SecurityManager.Entity.spMenuGetbyPageID_Result>("spMenuGetbyPageID", pageIDParameter);
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<global::Melsabex.SecurityManager.Entity.spPrivilegesFetchForGroupMaintenanceByAppIDGroupID_Result> spPrivilegesFetchForGroupMaintenanceByAppIDGroupID(global::System.Nullable<int> applicationID, global::System.Nullable<int> groupID, global::System.Nullable<int> userID) {
            global::System.Data.Objects.ObjectParameter applicationIDParameter;
            if (applicationID.HasValue)
            {
                applicationIDParameter = new global::System.Data.Objects.ObjectParameter("applicationID", applicationID);
            }
            else
            {
                applicationIDParameter = new global::System.Data.Objects.ObjectParameter("applicationID", typeof(int));
            }
    
            global::System.Data.Objects.ObjectParameter groupIDParameter;
            if (groupID.HasValue)
            {
                groupIDParameter = new global::System.Data.Objects.ObjectParameter("groupID", groupID);
            }
            else
            {
                groupIDParameter = new global::System.Data.Objects.ObjectParameter("groupID", typeof(int));
            }
    
            global::System.Data.Objects.ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new global::System.Data.Objects.ObjectParameter("userID", userID);
            }
            else
            {
                userIDParameter = new global::System.Data.Objects.ObjectParameter("userID", typeof(int));
            }
    
            return base.ExecuteFunction<global::Melsabex.SecurityManager.Entity.spPrivilegesFetchForGroupMaintenanceByAppIDGroupID_Result>("spPrivilegesFetchForGroupMaintenanceByAppIDGroupID", applicationIDParameter, groupIDParameter, userIDParameter);
        }

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<global::Melsabex.SecurityManager.Entity.spGroupSelectGroupMemberGroupsForGroupMaintenancePage_Result> spGroupSelectGroupMemberGroupsForGroupMaintenancePage(global::System.Nullable<int> groupID) {
            global::System.Data.Objects.ObjectParameter groupIDParameter;
            if (groupID.HasValue)
            {
                groupIDParameter = new global::System.Data.Objects.ObjectParameter("GroupID", groupID);
            }
            else
            {
                groupIDParameter = new global::System.Data.Objects.ObjectParameter("GroupID", typeof(int));
            }
    
            return base.ExecuteFunction<global::Melsabex.SecurityManager.Entity.spGroupSelectGroupMemberGroupsForGroupMaintenancePage_Result>("spGroupSelectGroupMemberGroupsForGroupMaintenancePage", groupIDParameter);
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<global::Melsabex.SecurityManager.Entity.spGroupSelectGroupMemberUsersForGroupMaintenancePage_Result> spGroupSelectGroupMemberUsersForGroupMaintenancePage(global::System.Nullable<int> groupID) {
            global::System.Data.Objects.ObjectParameter groupIDParameter;
            if (groupID.HasValue)
            {
                groupIDParameter = new global::System.Data.Objects.ObjectParameter("GroupID", groupID);
            }
            else
            {
                groupIDParameter = new global::System.Data.Objects.ObjectParameter("GroupID", typeof(int));
            }
    
            return base.ExecuteFunction<global::Melsabex.SecurityManager.Entity.spGroupSelectGroupMemberUsersForGroupMaintenancePage_Result>("spGroupSelectGroupMemberUsersForGroupMaintenancePage", groupIDParameter);
        }

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<global::Melsabex.SecurityManager.Entity.spUserSelectAll_Result> spUserSelectAll()
        {
            return base.ExecuteFunction<global::Melsabex.SecurityManager.Entity.spUserSelectAll_Result>("spUserSelectAll");
        }
    }
}

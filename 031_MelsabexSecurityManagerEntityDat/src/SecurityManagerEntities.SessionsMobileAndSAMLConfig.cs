/*
 * Exposes a set of database stored procedures as typed methods on the Entity Framework object
 * context. The procedures cover privilege lookups and updates, session login statistics, mobile
 * access logging and API keys, configuration options and SAML identity providers. Each method
 * turns its arguments into named ObjectParameter values and passes them, with the procedure name,
 * to ExecuteFunction on the base ObjectContext. The methods share no state of their own beyond
 * that context. Query methods return an ObjectResult typed to a result class or a nullable scalar.
 * The five void methods run a command and send a missing ID as 0, where the query methods send a
 * database null.
 */
using System;
using System.Data.EntityClient;
using System.Data.Objects;
using System.Data.Objects.DataClasses;
using Melsabex.SecurityManager.Entity;

namespace Melsabex.SecurityManager.EntityDataModel
{
    public partial class SecurityManagerEntities : ObjectContext
    {
        /// <summary>
        /// Every argument is optional. A null admin user, user or application ID reaches the
        /// procedure as a database null rather than being rejected here, so any filtering on
        /// missing values happens in the procedure.
        /// </summary>
        public ObjectResult<spPrivilegesFetchForUserMaintenanceByAppID_Result> spPrivilegesFetchForUserMaintenanceByAppID(Nullable<int> adminUserID, Nullable<int> userID, Nullable<int> applicationID)
        {
            // The value is declared first and assigned in one of two branches because the absent
            // case needs a different ObjectParameter constructor, not just a different value.
            ObjectParameter adminUserIDParameter;
    
            if (adminUserID.HasValue)
            {
                adminUserIDParameter = new ObjectParameter("adminUserID", adminUserID);
            }
            else
            {
                // The (name, Type) constructor creates a parameter typed as int with no value, so
                // the procedure gets a typed null. For example, adminUserID = null sends
                // adminUserID as a null int instead of 0.
                adminUserIDParameter = new ObjectParameter("adminUserID", typeof(int));
            }
    
            ObjectParameter userIDParameter;
    
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("userID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("userID", typeof(int));
            }
    
            ObjectParameter applicationIDParameter;
    
            if (applicationID.HasValue)
            {
                applicationIDParameter = new ObjectParameter("applicationID", applicationID);
            }
            else
            {
                applicationIDParameter = new ObjectParameter("applicationID", typeof(int));
            }
    
            // The name strings here are camelCase ("adminUserID", "userID"), while most other
            // methods use PascalCase. Each string has to match the parameter names of its own
            // function import, so they cannot be harmonised independently of the model.
            return base.ExecuteFunction<spPrivilegesFetchForUserMaintenanceByAppID_Result>("spPrivilegesFetchForUserMaintenanceByAppID", adminUserIDParameter, userIDParameter, applicationIDParameter);
        }
    
        /// <summary>
        /// Returns a sequence of nullable ints read from the procedure's result. A null
        /// explicitDenial is sent as a typed null, which gives the flag a third state besides true
        /// and false.
        /// </summary>
        public ObjectResult<Nullable<int>> UserPrivilegeXRefUpdateCommand(Nullable<int> userID, Nullable<int> privilegeID, Nullable<bool> explicitDenial, string createBy)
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
    
            ObjectParameter privilegeIDParameter;
    
            if (privilegeID.HasValue)
            {
                privilegeIDParameter = new ObjectParameter("PrivilegeID", privilegeID);
            }
            else
            {
                privilegeIDParameter = new ObjectParameter("PrivilegeID", typeof(int));
            }
    
            ObjectParameter explicitDenialParameter;
    
            if (explicitDenial.HasValue)
            {
                explicitDenialParameter = new ObjectParameter("ExplicitDenial", explicitDenial);
            }
            else
            {
                // typeof(bool) keeps the parameter's type as bit-compatible boolean even though no
                // value is supplied.
                explicitDenialParameter = new ObjectParameter("ExplicitDenial", typeof(bool));
            }
    
            ObjectParameter createByParameter;
    
            // Only a null reference becomes a database null; an empty string is not null, so it is
            // passed through as an empty value.
            if (createBy != null)
            {
                createByParameter = new ObjectParameter("CreateBy", createBy);
            }
            else
            {
                createByParameter = new ObjectParameter("CreateBy", typeof(string));
            }
    
            // The procedure runs when ExecuteFunction is called, and its rows are read while the
            // returned ObjectResult is enumerated. An ObjectResult can be enumerated only once, so
            // callers needing the values twice must copy them first.
            return base.ExecuteFunction<Nullable<int>>("UserPrivilegeXRefUpdateCommand", userIDParameter, privilegeIDParameter, explicitDenialParameter, createByParameter);
        }
    
        /// <summary>
        /// Takes no parameters, so the call is simply the procedure name; the rows are mapped onto
        /// spSessionArchiveFirstLoginDate_Result.
        /// </summary>
        public ObjectResult<spSessionArchiveFirstLoginDate_Result> spSessionArchiveFirstLoginDate()
        {
            return base.ExecuteFunction<spSessionArchiveFirstLoginDate_Result>("spSessionArchiveFirstLoginDate");
        }
    
        /// <summary>
        /// Like the other parameterless session statistics calls, any date window is decided inside
        /// the procedure, since nothing is passed from here.
        /// </summary>
        public ObjectResult<spSessionLoginForToday_Result> spSessionLoginForToday()
        {
            return base.ExecuteFunction<spSessionLoginForToday_Result>("spSessionLoginForToday");
        }
    
        /// <summary>
        /// Returns the procedure's rows as spSessionArchiveUniqueLogins_Result objects, with the
        /// same one-pass enumeration rule as every ObjectResult here.
        /// </summary>
        public ObjectResult<spSessionArchiveUniqueLogins_Result> spSessionArchiveUniqueLogins()
        {
            return base.ExecuteFunction<spSessionArchiveUniqueLogins_Result>("spSessionArchiveUniqueLogins");
        }
    
        /// <summary>
        /// Logs a hit from a mobile client with its user, application code, app version, device,
        /// platform, device version, device ID and IMEI. Any of the eight arguments may be null.
        /// Each null one is sent as a typed null, so a caller that lacks, say, the IMEI can still
        /// log the hit. The result is a sequence of nullable decimals.
        /// </summary>
        public ObjectResult<Nullable<decimal>> mobile_spUserAccessLogHit(Nullable<int> userID, string applicationCode, string userAppVersion, string userDevice, string userPlatform, string userDeviceVersion, string deviceID, string iMEI)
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
    
            ObjectParameter applicationCodeParameter;
    
            // For example, applicationCode = null sends ApplicationCode as a null string, while
            // applicationCode = "" sends an empty string.
            if (applicationCode != null)
            {
                applicationCodeParameter = new ObjectParameter("ApplicationCode", applicationCode);
            }
            else
            {
                applicationCodeParameter = new ObjectParameter("ApplicationCode", typeof(string));
            }
    
            ObjectParameter userAppVersionParameter;
    
            if (userAppVersion != null)
            {
                userAppVersionParameter = new ObjectParameter("UserAppVersion", userAppVersion);
            }
            else
            {
                userAppVersionParameter = new ObjectParameter("UserAppVersion", typeof(string));
            }
    
            ObjectParameter userDeviceParameter;
    
            if (userDevice != null)
            {
                userDeviceParameter = new ObjectParameter("UserDevice", userDevice);
            }
            else
            {
                userDeviceParameter = new ObjectParameter("UserDevice", typeof(string));
            }
    
            ObjectParameter userPlatformParameter;
    
            if (userPlatform != null)
            {
                userPlatformParameter = new ObjectParameter("UserPlatform", userPlatform);
            }
            else
            {
                userPlatformParameter = new ObjectParameter("UserPlatform", typeof(string));
            }
    
            ObjectParameter userDeviceVersionParameter;
    
            if (userDeviceVersion != null)
            {
                userDeviceVersionParameter = new ObjectParameter("UserDeviceVersion", userDeviceVersion);
            }
            else
            {
                userDeviceVersionParameter = new ObjectParameter("UserDeviceVersion", typeof(string));
            }
    
            ObjectParameter deviceIDParameter;
    
            if (deviceID != null)
            {
                deviceIDParameter = new ObjectParameter("DeviceID", deviceID);
            }
            else
            {
                deviceIDParameter = new ObjectParameter("DeviceID", typeof(string));
            }
    
            ObjectParameter iMEIParameter;
    
            if (iMEI != null)
            {
                iMEIParameter = new ObjectParameter("IMEI", iMEI);
            }
            else
            {
                iMEIParameter = new ObjectParameter("IMEI", typeof(string));
            }
    
            // The parameters are listed in the same order as the method's arguments. The names,
            // not the positions, must line up with the function import.
            return base.ExecuteFunction<Nullable<decimal>>("mobile_spUserAccessLogHit", userIDParameter, applicationCodeParameter, userAppVersionParameter, userDeviceParameter, userPlatformParameter, userDeviceVersionParameter, deviceIDParameter, iMEIParameter);
        }
    
        /// <summary>
        /// Looks up privilege rows for an application code and a user ID. Either may be null and is
        /// then sent as a typed null.
        /// </summary>
        public ObjectResult<spPrivilegeSelectByApplicationCodeUserID_Result> spPrivilegeSelectByApplicationCodeUserID(string applicationCode, Nullable<int> userID)
        {
            ObjectParameter applicationCodeParameter;
    
            if (applicationCode != null)
            {
                applicationCodeParameter = new ObjectParameter("ApplicationCode", applicationCode);
            }
            else
            {
                applicationCodeParameter = new ObjectParameter("ApplicationCode", typeof(string));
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
    
            return base.ExecuteFunction<spPrivilegeSelectByApplicationCodeUserID_Result>("spPrivilegeSelectByApplicationCodeUserID", applicationCodeParameter, userIDParameter);
        }
    
        /// <summary>
        /// The argument and parameter name user_id keeps its underscore form because the string
        /// "user_id" must match the function import exactly. The menu rows come back as
        /// mobile_spMenuFetchByApplicationCodeUserID_Result.
        /// </summary>
        public ObjectResult<mobile_spMenuFetchByApplicationCodeUserID_Result> mobile_spMenuFetchByApplicationCodeUserID(Nullable<int> user_id, string applicationCode)
        {
            ObjectParameter user_idParameter;
    
            if (user_id.HasValue)
            {
                user_idParameter = new ObjectParameter("user_id", user_id);
            }
            else
            {
                user_idParameter = new ObjectParameter("user_id", typeof(int));
            }
    
            ObjectParameter applicationCodeParameter;
    
            if (applicationCode != null)
            {
                applicationCodeParameter = new ObjectParameter("ApplicationCode", applicationCode);
            }
            else
            {
                applicationCodeParameter = new ObjectParameter("ApplicationCode", typeof(string));
            }
    
            return base.ExecuteFunction<mobile_spMenuFetchByApplicationCodeUserID_Result>("mobile_spMenuFetchByApplicationCodeUserID", user_idParameter, applicationCodeParameter);
        }
    
        /// <summary>
        /// The parameter name is "appCode" here but "AppCode" in mobile_spValidateAPIKey. Each
        /// spelling belongs to its own function import and is not interchangeable.
        /// </summary>
        public ObjectResult<mobile_spApplicationVersionFetchByAppCode_Result> mobile_spApplicationVersionFetchByAppCode(string appCode)
        {
            ObjectParameter appCodeParameter;
    
            if (appCode != null)
            {
                appCodeParameter = new ObjectParameter("appCode", appCode);
            }
            else
            {
                appCodeParameter = new ObjectParameter("appCode", typeof(string));
            }
    
            return base.ExecuteFunction<mobile_spApplicationVersionFetchByAppCode_Result>("mobile_spApplicationVersionFetchByAppCode", appCodeParameter);
        }
    
        /// <summary>
        /// Unlike the query methods, this command sends a missing ID as the integer 0 rather than
        /// as a null. For example, spGroupPrivilegeXRefDelete(null, 7) passes GroupID = 0 and
        /// PrivilegeID = 7.
        /// </summary>
        public void spGroupPrivilegeXRefDelete(Nullable<int> groupID, Nullable<int> privilegeID)
        {
            // The (name, value) constructor with a boxed 0 infers the parameter type as int from
            // the value. No typeof argument is needed in the absent case here.
            ObjectParameter groupIDParameter = groupID.HasValue ?
                new ObjectParameter("GroupID", groupID) :
                new ObjectParameter("GroupID", 0);
    
            ObjectParameter privilegeIDParameter = privilegeID.HasValue ?
                new ObjectParameter("PrivilegeID", privilegeID) :
                new ObjectParameter("PrivilegeID", 0);
    
            // The non-generic ExecuteFunction runs the command immediately and returns an
            // affected-row count, which this method discards. Callers therefore cannot tell from
            // here whether any row was deleted.
            base.ExecuteFunction("spGroupPrivilegeXRefDelete", groupIDParameter, privilegeIDParameter);
        }
    
        /// <summary>
        /// Finds privileges by application ID and privilege code. A null for either is sent as a
        /// typed null.
        /// </summary>
        public ObjectResult<spPrivilegeSelectByApplicationAndCode_Result> spPrivilegeSelectByApplicationAndCode(Nullable<int> applicationID, string privilegeCode)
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
    
            ObjectParameter privilegeCodeParameter;
    
            if (privilegeCode != null)
            {
                privilegeCodeParameter = new ObjectParameter("PrivilegeCode", privilegeCode);
            }
            else
            {
                privilegeCodeParameter = new ObjectParameter("PrivilegeCode", typeof(string));
            }
    
            return base.ExecuteFunction<spPrivilegeSelectByApplicationAndCode_Result>("spPrivilegeSelectByApplicationAndCode", applicationIDParameter, privilegeCodeParameter);
        }
    
        /// <summary>
        /// Passes a device ID and application code to the key-generation procedure and returns
        /// whatever rows it produces as mobile_spGenerateAPIKeyForDevice_Result. No key is created
        /// or checked in this method itself.
        /// </summary>
        public ObjectResult<mobile_spGenerateAPIKeyForDevice_Result> mobile_spGenerateAPIKeyForDevice(string deviceID, string applicationCode)
        {
            ObjectParameter deviceIDParameter;
    
            if (deviceID != null)
            {
                deviceIDParameter = new ObjectParameter("DeviceID", deviceID);
            }
            else
            {
                deviceIDParameter = new ObjectParameter("DeviceID", typeof(string));
            }
    
            ObjectParameter applicationCodeParameter;
    
            if (applicationCode != null)
            {
                applicationCodeParameter = new ObjectParameter("ApplicationCode", applicationCode);
            }
            else
            {
                applicationCodeParameter = new ObjectParameter("ApplicationCode", typeof(string));
            }
    
            return base.ExecuteFunction<mobile_spGenerateAPIKeyForDevice_Result>("mobile_spGenerateAPIKeyForDevice", deviceIDParameter, applicationCodeParameter);
        }
    
        /// <summary>
        /// Sends the key, device ID and application code to the validation procedure. The outcome
        /// is whatever rows come back, so an empty sequence has to be handled by the caller. A null
        /// key is passed on as a typed null, not refused here.
        /// </summary>
        public ObjectResult<mobile_spValidateAPIKey_Result> mobile_spValidateAPIKey(string key, string deviceID, string appCode)
        {
            ObjectParameter keyParameter;
    
            if (key != null)
            {
                keyParameter = new ObjectParameter("Key", key);
            }
            else
            {
                keyParameter = new ObjectParameter("Key", typeof(string));
            }
    
            ObjectParameter deviceIDParameter;
    
            if (deviceID != null)
            {
                deviceIDParameter = new ObjectParameter("DeviceID", deviceID);
            }
            else
            {
                deviceIDParameter = new ObjectParameter("DeviceID", typeof(string));
            }
    
            ObjectParameter appCodeParameter;
    
            if (appCode != null)
            {
                appCodeParameter = new ObjectParameter("AppCode", appCode);
            }
            else
            {
                appCodeParameter = new ObjectParameter("AppCode", typeof(string));
            }
    
            return base.ExecuteFunction<mobile_spValidateAPIKey_Result>("mobile_spValidateAPIKey", keyParameter, deviceIDParameter, appCodeParameter);
        }
    
        /// <summary>
        /// Fetches a user by domain user name. A null name is sent as a null string and is matched,
        /// or not, by the procedure's own logic.
        /// </summary>
        public ObjectResult<spUserGetByDomainUserName_Result> spUserGetByDomainUserName(string domainUserName)
        {
            ObjectParameter domainUserNameParameter;
    
            if (domainUserName != null)
            {
                domainUserNameParameter = new ObjectParameter("DomainUserName", domainUserName);
            }
            else
            {
                domainUserNameParameter = new ObjectParameter("DomainUserName", typeof(string));
            }
    
            return base.ExecuteFunction<spUserGetByDomainUserName_Result>("spUserGetByDomainUserName", domainUserNameParameter);
        }
    
        /// <summary>
        /// A null configOptionID becomes a typed null int, so a missing ID still executes the
        /// procedure rather than failing here.
        /// </summary>
        public ObjectResult<spConfigOptionFetchByID_Result> spConfigOptionFetchByID(Nullable<int> configOptionID)
        {
            ObjectParameter configOptionIDParameter;
    
            if (configOptionID.HasValue)
            {
                configOptionIDParameter = new ObjectParameter("ConfigOptionID", configOptionID);
            }
            else
            {
                configOptionIDParameter = new ObjectParameter("ConfigOptionID", typeof(int));
            }
    
            return base.ExecuteFunction<spConfigOptionFetchByID_Result>("spConfigOptionFetchByID", configOptionIDParameter);
        }
    
        /// <summary>
        /// Mixes both null conventions. A missing configOptionTypeID or identityProviderID is sent
        /// as 0, while a missing optionName or optionValue is sent as a typed null string.
        /// </summary>
        public void spConfigOptionInsert(Nullable<int> configOptionTypeID, string optionName, string optionValue, Nullable<int> identityProviderID)
        {
            ObjectParameter configOptionTypeIDParameter = configOptionTypeID.HasValue ?
                new ObjectParameter("ConfigOptionTypeID", configOptionTypeID) :
                new ObjectParameter("ConfigOptionTypeID", 0);
    
            // The string branch needs typeof(string) in the absent case because a null value alone
            // gives no type from which a parameter could be built.
            ObjectParameter optionNameParameter = optionName != null ?
                new ObjectParameter("OptionName", optionName) :
                new ObjectParameter("OptionName", typeof(string));
    
            ObjectParameter optionValueParameter = optionValue != null ?
                new ObjectParameter("OptionValue", optionValue) :
                new ObjectParameter("OptionValue", typeof(string));
    
            ObjectParameter identityProviderIDParameter = identityProviderID.HasValue ?
                new ObjectParameter("IdentityProviderID", identityProviderID) :
                new ObjectParameter("IdentityProviderID", 0);
    
            // Runs the insert immediately and discards the returned row count, so no new key or
            // identity value reaches the caller.
            base.ExecuteFunction("spConfigOptionInsert", configOptionTypeIDParameter, optionNameParameter, optionValueParameter, identityProviderIDParameter);
        }
    
        /// <summary>
        /// Returns the configuration options attached to one identity provider ID. A null ID is
        /// sent as a typed null.
        /// </summary>
        public ObjectResult<spConfigOptionSelectByIdentityProviderID_Result> spConfigOptionSelectByIdentityProviderID(Nullable<int> identityProviderID)
        {
            ObjectParameter identityProviderIDParameter;
    
            if (identityProviderID.HasValue)
            {
                identityProviderIDParameter = new ObjectParameter("IdentityProviderID", identityProviderID);
            }
            else
            {
                identityProviderIDParameter = new ObjectParameter("IdentityProviderID", typeof(int));
            }
    
            return base.ExecuteFunction<spConfigOptionSelectByIdentityProviderID_Result>("spConfigOptionSelectByIdentityProviderID", identityProviderIDParameter);
        }
    
        /// <summary>
        /// Updates one configuration option by ID. A null configOptionID is sent as 0. The type
        /// parameter is named "OptionTypeID" here but "ConfigOptionTypeID" in spConfigOptionInsert,
        /// each matching its own function import.
        /// </summary>
        public void spConfigOptionUpdate(Nullable<int> configOptionID, Nullable<int> optionTypeID, string optionName, string optionValue, Nullable<int> identityProviderID)
        {
            ObjectParameter configOptionIDParameter = configOptionID.HasValue ?
                new ObjectParameter("ConfigOptionID", configOptionID) :
                new ObjectParameter("ConfigOptionID", 0);
    
            ObjectParameter optionTypeIDParameter = optionTypeID.HasValue ?
                new ObjectParameter("OptionTypeID", optionTypeID) :
                new ObjectParameter("OptionTypeID", 0);
    
            ObjectParameter optionNameParameter = optionName != null ?
                new ObjectParameter("OptionName", optionName) :
                new ObjectParameter("OptionName", typeof(string));
    
            ObjectParameter optionValueParameter = optionValue != null ?
                new ObjectParameter("OptionValue", optionValue) :
                new ObjectParameter("OptionValue", typeof(string));
    
            ObjectParameter identityProviderIDParameter = identityProviderID.HasValue ?
                new ObjectParameter("IdentityProviderID", identityProviderID) :
                new ObjectParameter("IdentityProviderID", 0);
    
            base.ExecuteFunction("spConfigOptionUpdate", configOptionIDParameter, optionTypeIDParameter, optionNameParameter, optionValueParameter, identityProviderIDParameter);
        }
    
        /// <summary>
        /// Fetches one SAML identity provider by ID. A null ID becomes a typed null int.
        /// </summary>
        public ObjectResult<spSAMLIdentityProviderFetchByID_Result> spSAMLIdentityProviderFetchByID(Nullable<int> identityProviderID)
        {
            ObjectParameter identityProviderIDParameter;
    
            if (identityProviderID.HasValue)
            {
                identityProviderIDParameter = new ObjectParameter("IdentityProviderID", identityProviderID);
            }
            else
            {
                identityProviderIDParameter = new ObjectParameter("IdentityProviderID", typeof(int));
            }
    
            return base.ExecuteFunction<spSAMLIdentityProviderFetchByID_Result>("spSAMLIdentityProviderFetchByID", identityProviderIDParameter);
        }
    
        /// <summary>
        /// Inserts an identity provider from four strings. Each null string becomes a typed null,
        /// so the procedure and table constraints decide whether a missing issuer or endpoint is
        /// accepted.
        /// </summary>
        public void spSAMLIdentityProviderInsert(string name, string issuer, string assertionConsumerServiceURL, string endpoint)
        {
            ObjectParameter nameParameter = name != null ?
                new ObjectParameter("Name", name) :
                new ObjectParameter("Name", typeof(string));
    
            ObjectParameter issuerParameter = issuer != null ?
                new ObjectParameter("Issuer", issuer) :
                new ObjectParameter("Issuer", typeof(string));
    
            ObjectParameter assertionConsumerServiceURLParameter = assertionConsumerServiceURL != null ?
                new ObjectParameter("AssertionConsumerServiceURL", assertionConsumerServiceURL) :
                new ObjectParameter("AssertionConsumerServiceURL", typeof(string));
    
            ObjectParameter endpointParameter = endpoint != null ?
                new ObjectParameter("Endpoint", endpoint) :
                new ObjectParameter("Endpoint", typeof(string));
    
            base.ExecuteFunction("spSAMLIdentityProviderInsert", nameParameter, issuerParameter, assertionConsumerServiceURLParameter, endpointParameter);
        }
    
        /// <summary>
        /// The same four strings as the insert, plus the provider ID, which is sent as 0 when
        /// missing. For example, identityProviderID = null with name "X" passes IdentityProviderID
        /// = 0 and Name = "X". The affected-row count is discarded.
        /// </summary>
        public void spSAMLIdentityProviderUpdate(Nullable<int> identityProviderID, string name, string issuer, string assertionConsumerServiceURL, string endpoint)
        {
            ObjectParameter identityProviderIDParameter = identityProviderID.HasValue ?
                new ObjectParameter("IdentityProviderID", identityProviderID) :
                new ObjectParameter("IdentityProviderID", 0);
    
            ObjectParameter nameParameter = name != null ?
                new ObjectParameter("Name", name) :
                new ObjectParameter("Name", typeof(string));
    
            ObjectParameter issuerParameter = issuer != null ?
                new ObjectParameter("Issuer", issuer) :
                new ObjectParameter("Issuer", typeof(string));
    
            ObjectParameter assertionConsumerServiceURLParameter = assertionConsumerServiceURL != null ?
                new ObjectParameter("AssertionConsumerServiceURL", assertionConsumerServiceURL) :
                new ObjectParameter("AssertionConsumerServiceURL", typeof(string));
    
            ObjectParameter endpointParameter = endpoint != null ?
                new ObjectParameter("Endpoint", endpoint) :
                new ObjectParameter("Endpoint", typeof(string));
    
            base.ExecuteFunction("spSAMLIdentityProviderUpdate", identityProviderIDParameter, nameParameter, issuerParameter, assertionConsumerServiceURLParameter, endpointParameter);
        }
    
        /// <summary>
        /// Filters configuration options by both identity provider ID and option type ID. Each may
        /// independently be null and is then sent as a typed null int.
        /// </summary>
        public ObjectResult<spConfigOptionSelectByIdentityProviderIDOptionTypeID_Result> spConfigOptionSelectByIdentityProviderIDOptionTypeID(Nullable<int> identityProviderID, Nullable<int> optionTypeID)
        {
            ObjectParameter identityProviderIDParameter;
    
            if (identityProviderID.HasValue)
            {
                identityProviderIDParameter = new ObjectParameter("IdentityProviderID", identityProviderID);
            }
            else
            {
                identityProviderIDParameter = new ObjectParameter("IdentityProviderID", typeof(int));
            }
    
            ObjectParameter optionTypeIDParameter;
    
            if (optionTypeID.HasValue)
            {
                optionTypeIDParameter = new ObjectParameter("OptionTypeID", optionTypeID);
            }
            else
            {
                optionTypeIDParameter = new ObjectParameter("OptionTypeID", typeof(int));
            }
    
            return base.ExecuteFunction<spConfigOptionSelectByIdentityProviderIDOptionTypeID_Result>("spConfigOptionSelectByIdentityProviderIDOptionTypeID", identityProviderIDParameter, optionTypeIDParameter);
        }
    
        /// <summary>
        /// Returns nullable ints rather than a result class, so each row yields a single value that
        /// may itself be null.
        /// </summary>
        public ObjectResult<Nullable<int>> spLocationPrivilegeIDFetchByDealerCode(string dealerCode)
        {
            ObjectParameter dealerCodeParameter;
    
            if (dealerCode != null)
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", dealerCode);
            }
            else
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", typeof(string));
            }
    
            return base.ExecuteFunction<Nullable<int>>("spLocationPrivilegeIDFetchByDealerCode", dealerCodeParameter);
        }
    
        /// <summary>
        /// Fetches spIDMLocationUserPrivileges rows for one user. A null userID is sent as a typed
        /// null int.
        /// </summary>
        public ObjectResult<spIDMLocationUserPrivileges_Result> spIDMLocationUserPrivileges(Nullable<int> userID)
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
    
            return base.ExecuteFunction<spIDMLocationUserPrivileges_Result>("spIDMLocationUserPrivileges", userIDParameter);
        }
    }
}

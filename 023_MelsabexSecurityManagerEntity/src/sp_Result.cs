/*
 * Holds the row shapes of query results as plain classes with public get and set properties and no
 * logic, so callers create instances, fill them and read them field by field. No class depends on
 * another, and nothing requires the properties to be set in any order. Value-typed properties
 * wrapped in Nullable can hold no value, while the plain int, bool, byte and DateTime ones always
 * hold one, defaulting to 0, false or DateTime.MinValue when never assigned.
 */
using System;

namespace Melsabex.SecurityManager.Entity
{
    public class mobile_spApplicationVersionFetchByAppCode_Result
    {
        public string fdCurrentVersion { get; set; }
        public string fdDownloadURL { get; set; }
    }

    /// <summary>
    /// The key and its expiry travel together; fdExpirationDate is nullable here, so a row may
    /// carry a key with no expiry value.
    /// </summary>
    public class mobile_spGenerateAPIKeyForDevice_Result
    {
        public string fdAPIKey { get; set; }
        public Nullable<System.DateTime> fdExpirationDate { get; set; }
    }

    /// <summary>
    /// One row per menu entry; callers rebuild any tree themselves, since the class holds only IDs
    /// and display data and no child collection.
    /// </summary>
    public class mobile_spMenuFetchByApplicationCodeUserID_Result
    {
        public int MenuID { get; set; }
        /// <summary>
        /// Nullable, so a row can have no parent value, unlike MenuID, which always holds an int.
        /// </summary>
        public Nullable<int> ParentID { get; set; }
        public string DisplayedText { get; set; }
        public int fdDisplayOrder { get; set; }
        public string URL { get; set; }
        public string Icon { get; set; }
        public string Tooltip { get; set; }
        public string target { get; set; }
        /// <summary>
        /// Kept as a string rather than a bool, so callers must compare its text themselves.
        /// </summary>
        public string fdIsRoot { get; set; }
        public string fdTranslationCode { get; set; }
    }

    /// <summary>
    /// Unlike the key-generation result, fdExpirationDate is not nullable here, so an unset value
    /// reads as DateTime.MinValue rather than null.
    /// </summary>
    public class mobile_spValidateAPIKey_Result
    {
        public int fdAPIKeyID { get; set; }
        public System.DateTime fdExpirationDate { get; set; }
    }

    /// <summary>
    /// This class and the two after it have identical properties but are separate types, so one
    /// cannot be assigned to another without copying each field.
    /// </summary>
    public class spConfigOptionFetchByID_Result
    {
        public int fdConfigOptionID { get; set; }
        public string fdOptionName { get; set; }
        public string fdOptionValue { get; set; }
        public Nullable<int> fdIdentityProviderID { get; set; }
        public System.DateTime fdCreateDate { get; set; }
    }

    public class spConfigOptionSelectByIdentityProviderIDOptionTypeID_Result
    {
        public int fdConfigOptionID { get; set; }
        public string fdOptionName { get; set; }
        public string fdOptionValue { get; set; }
        public Nullable<int> fdIdentityProviderID { get; set; }
        public System.DateTime fdCreateDate { get; set; }
    }

    public class spConfigOptionSelectByIdentityProviderID_Result
    {
        public int fdConfigOptionID { get; set; }
        public string fdOptionName { get; set; }
        public string fdOptionValue { get; set; }
        public Nullable<int> fdIdentityProviderID { get; set; }
        public System.DateTime fdCreateDate { get; set; }
    }

    /// <summary>
    /// Every numeric column is nullable here, so a caller must check HasValue before using
    /// fdPrivilegeID, fdPrivilegeType or fdApplicationID.
    /// </summary>
    public class spIDMLocationUserPrivileges_Result
    {
        public Nullable<int> fdPrivilegeID { get; set; }
        public string fdName { get; set; }
        public Nullable<int> fdPrivilegeType { get; set; }
        public Nullable<int> fdApplicationID { get; set; }
    }

    /// <summary>
    /// PrivilegeDefault and SecurityOldSystemOnly are plain bools, so a missing value cannot be
    /// told apart from false.
    /// </summary>
    public class spPrivilegeSelectByApplicationAndCode_Result
    {
        public int PrivilegeID { get; set; }
        public Nullable<int> ParentID { get; set; }
        public string Name { get; set; }
        public string Description { get; set; }
        public Nullable<int> PrivilegeType { get; set; }
        public bool PrivilegeDefault { get; set; }
        public int ApplicationID { get; set; }
        public Nullable<int> SecuritySysRightID { get; set; }
        public string SecurityRightCode { get; set; }
        public bool SecurityOldSystemOnly { get; set; }
        public string fdPrivilegeCode { get; set; }
        public System.DateTime CreateDate { get; set; }
    }

    public class spPrivilegeSelectByApplicationCodeUserID_Result
    {
        public Nullable<int> fdPrivilegeID { get; set; }
        public string fdPrivilegeName { get; set; }
        public string fdPrivilegeCode { get; set; }
        public string fdPrivilegeTypeDescription { get; set; }
    }

    public class spSAMLIdentityProviderFetchByID_Result
    {
        public int fdIdentityProviderID { get; set; }
        public string fdName { get; set; }
        public string fdIssuer { get; set; }
        public string fdAssertionConsumerServiceURL { get; set; }
        public string fdEndpoint { get; set; }
        public System.DateTime fdCreateDate { get; set; }
    }

    /// <summary>
    /// A wide user row combining account, credential, lockout and contact data in one object, so
    /// handing it on passes every field together.
    /// </summary>
    public class spUserGetByDomainUserName_Result
    {
        public int UserID { get; set; }
        public Nullable<int> ParentID { get; set; }
        public System.DateTime UserCreated { get; set; }
        public string UserName { get; set; }
        /// <summary>
        /// Both credential fields are raw byte arrays; a copy of this object shares the same array
        /// instances, so changing one array's contents shows through both.
        /// </summary>
        public byte[] PasswordHash { get; set; }
        public byte[] EncryptedPassword { get; set; }
        public Nullable<System.DateTime> PasswordExpires { get; set; }
        public bool UserDisabled { get; set; }
        public Nullable<System.DateTime> UserLockedOut { get; set; }
        public Nullable<System.DateTime> LastLogonAttempt { get; set; }
        /// <summary>
        /// Plain int, so it starts at 0 until assigned.
        /// </summary>
        public int BadLogonAttempts { get; set; }
        public string ChallengeQuestion { get; set; }
        public string ChallengeAnswer { get; set; }
        public Nullable<System.DateTime> UserStarts { get; set; }
        public Nullable<System.DateTime> UserExpires { get; set; }
        public string CourtesyTitle { get; set; }
        public string FirstName { get; set; }
        public string MiddleName { get; set; }
        public string LastName { get; set; }
        public Nullable<int> JobTitle { get; set; }
        public string Phone { get; set; }
        public string EMail { get; set; }
        public string Address1 { get; set; }
        public string Address2 { get; set; }
        public string City { get; set; }
        public string State { get; set; }
        public string ZipCode { get; set; }
        public int TimeOut { get; set; }
        public string Company { get; set; }
        public string IMAddress { get; set; }
        public string Mobile { get; set; }
        public string Fax { get; set; }
        /// <summary>
        /// Stored as a single byte, limiting it to the range 0 to 255.
        /// </summary>
        public byte UserType { get; set; }
        public bool ContactProxy { get; set; }
        public Nullable<int> SecurityUserID { get; set; }
        public Nullable<int> fdCompanyID { get; set; }
        public Nullable<int> fdCountry { get; set; }
        public string Comments { get; set; }
        public Nullable<System.DateTime> LogonGracePeriodEndDate { get; set; }
        public string fdLoginName { get; set; }
        /// <summary>
        /// fdUserID sits beside UserID, and both are non-nullable ints, so neither can signal a
        /// missing value except through 0.
        /// </summary>
        public int fdUserID { get; set; }
        public string fdUserLastName { get; set; }
        public string fdUserFirstName { get; set; }
        public string fdDomainUserName { get; set; }
    }
}

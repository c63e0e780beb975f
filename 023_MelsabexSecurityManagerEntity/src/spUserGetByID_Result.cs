/*
 * Holds one wide user record: account fields, contact and address details, and a second set of
 * fd-prefixed identity fields. Every member is an auto-property with no validation. Related values
 * such as UserID and fdUserID, or LastName and fdUserLastName, are not kept consistent here; that
 * is left to whatever fills the object. Value-type members that are not Nullable read as zero,
 * false or DateTime.MinValue when unset.
 */
namespace Melsabex.SecurityManager.Entity
{
    using System;
    using System.Data.Objects;
    using System.Data.EntityClient;
    using System.Xml.Serialization;
    
    public class spUserGetByID_Result
    {
        public int UserID
        {
            get;
            set;
        }
        public Nullable<int> ParentID
        {
            get;
            set;
        }
        public System.DateTime UserCreated
        {
            get;
            set;
        }
        public string UserName
        {
            get;
            set;
        }
        /// <summary>
        /// Stored as raw byte arrays, not strings, and the setter keeps the array reference it is
        /// given, so later changes the caller makes to that array show through this property.
        /// </summary>
        public byte[] PasswordHash
        {
            get;
            set;
        }
        public byte[] EncryptedPassword
        {
            get;
            set;
        }
        /// <summary>
        /// Nullable, so null means no value was supplied, which is distinct from any actual date.
        /// </summary>
        public Nullable<System.DateTime> PasswordExpires
        {
            get;
            set;
        }
        public bool UserDisabled
        {
            get;
            set;
        }
        /// <summary>
        /// Typed as a nullable DateTime rather than a bool, so its two possible states are null and
        /// a date.
        /// </summary>
        public Nullable<System.DateTime> UserLockedOut
        {
            get;
            set;
        }
        public Nullable<System.DateTime> LastLogonAttempt
        {
            get;
            set;
        }
        /// <summary>
        /// Non-nullable int, so it reads as 0 when unset.
        /// </summary>
        public int BadLogonAttempts
        {
            get;
            set;
        }
        public string ChallengeQuestion
        {
            get;
            set;
        }
        public string ChallengeAnswer
        {
            get;
            set;
        }
        public Nullable<System.DateTime> UserStarts
        {
            get;
            set;
        }
        public Nullable<System.DateTime> UserExpires
        {
            get;
            set;
        }
        public string CourtesyTitle
        {
            get;
            set;
        }
        public string FirstName
        {
            get;
            set;
        }
        public string MiddleName
        {
            get;
            set;
        }
        public string LastName
        {
            get;
            set;
        }
        public Nullable<int> JobTitle
        {
            get;
            set;
        }
        public string Phone
        {
            get;
            set;
        }
        public string EMail
        {
            get;
            set;
        }
        public string Address1
        {
            get;
            set;
        }
        public string Address2
        {
            get;
            set;
        }
        public string City
        {
            get;
            set;
        }
        public string State
        {
            get;
            set;
        }
        public string ZipCode
        {
            get;
            set;
        }
        /// <summary>
        /// Plain int with no unit or range enforced here; it reads as 0 when unset.
        /// </summary>
        public int TimeOut
        {
            get;
            set;
        }
        public string Company
        {
            get;
            set;
        }
        public string IMAddress
        {
            get;
            set;
        }
        public string Mobile
        {
            get;
            set;
        }
        public string Fax
        {
            get;
            set;
        }
        /// <summary>
        /// A byte, so its values are limited to 0 through 255.
        /// </summary>
        public byte UserType
        {
            get;
            set;
        }
        public bool ContactProxy
        {
            get;
            set;
        }
        public Nullable<int> SecurityUserID
        {
            get;
            set;
        }
        public Nullable<int> fdCompanyID
        {
            get;
            set;
        }
        public Nullable<int> fdCountry
        {
            get;
            set;
        }
        public string Comments
        {
            get;
            set;
        }
        public string fdLoginName
        {
            get;
            set;
        }
        /// <summary>
        /// A second non-nullable integer id alongside UserID; the two are set independently and
        /// nothing here keeps them equal.
        /// </summary>
        public int fdUserID
        {
            get;
            set;
        }
        public string fdUserLastName
        {
            get;
            set;
        }
        public string fdUserFirstName
        {
            get;
            set;
        }
    }
}

/*
 * A mutable holder for one user record: account identity, credential bytes, lockout and validity
 * dates, challenge data, and personal and contact details. Each value sits in a private field with
 * a pass-through get/set property, so reads and writes have no validation, conversion or side
 * effects. Any code can fill the properties in any order, and an unset property keeps its type's
 * default.
 */
using System;
using System.Diagnostics;

namespace Melsabex.SecurityManager.Entity {

    /// <summary>
    /// Nothing ties the properties to each other, so setting one never changes another. A caller
    /// who needs consistent values, such as a lockout date matching a bad-attempt count, must set
    /// each one itself.
    /// </summary>
    public class spUserSelectByOldID_Result {
        
        /// <summary>
        /// Marking every backing field DebuggerBrowsableState.Never hides it in the debugger, so
        /// each value appears once, through its property, rather than twice.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Int32 userID = default(Int32);
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<Int32> parentID = default(Nullable<Int32>);
        
        /// <summary>
        /// Unlike the other dates, this field is not nullable, so an unset value reads as
        /// DateTime.MinValue (0001-01-01) rather than null, and callers cannot tell "unset" from a
        /// real date by a null check.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private System.DateTime userCreated = default(System.DateTime);
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string userName = default(string);
        
        /// <summary>
        /// Byte-array fields default to null, not an empty array, so readers must check for null
        /// before reading Length or indexing.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private byte[] passwordHash = default(byte[]);
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private byte[] encryptedPassword = default(byte[]);
        
        /// <summary>
        /// Nullable dates here and below separate "no value" (null) from an actual date; the
        /// default is null, not DateTime.MinValue.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<System.DateTime> passwordExpires = default(Nullable<System.DateTime>);
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Boolean userDisabled = default(Boolean);
        
        /// <summary>
        /// The lockout value is a nullable date rather than a Boolean, so a locked-out state here
        /// is a date that may be null.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<System.DateTime> userLockedOut = default(Nullable<System.DateTime>);
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<System.DateTime> lastLogonAttempt = default(Nullable<System.DateTime>);
        
        /// <summary>
        /// A plain Int32 with default 0; the setter accepts any value, including negative ones,
        /// since nothing clamps or checks it.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Int32 badLogonAttempts = default(Int32);
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string challengeQuestion = default(string);
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string challengeAnswer = default(string);
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<System.DateTime> userStarts = default(Nullable<System.DateTime>);
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<System.DateTime> userExpires = default(Nullable<System.DateTime>);
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string courtesyTitle = default(string);
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string firstName = default(string);
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string middleName = default(string);
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string lastName = default(string);
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<Int32> jobTitle = default(Nullable<Int32>);
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string phone = default(string);
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string eMail = default(string);
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string address1 = default(string);
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string address2 = default(string);
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string city = default(string);
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string state = default(string);
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string zipCode = default(string);
        
        /// <summary>
        /// Non-nullable Int32, so an unset value reads as 0; the unit is not fixed by this class.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Int32 timeOut = default(Int32);
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string company = default(string);
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string imAddress = default(string);
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string mobile = default(string);
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string fax = default(string);
        
        /// <summary>
        /// Byte limits this value to 0 through 255; assigning a larger int needs an explicit cast,
        /// and an unchecked cast wraps, so 256 becomes 0.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Byte userType = default(Byte);
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Boolean contactProxy = default(Boolean);
        
        /// <summary>
        /// One of several nullable Int32 fields, so null and 0 are distinct values a caller can
        /// store.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<Int32> securityUserID = default(Nullable<Int32>);
        
        /// <summary>
        /// Exposed through the property fdCompanyID, not CompanyID, so a search for a property
        /// named after this field will not find it.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<Int32> companyID = default(Nullable<Int32>);
        
        /// <summary>
        /// Exposed through the property fdCountry; it holds an Int32 value, not a country name
        /// string.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<Int32> country = default(Nullable<Int32>);
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private string comments = default(string);
        
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private Nullable<System.DateTime> logonGracePeriodEndDate = default(Nullable<System.DateTime>);
        
        /// <summary>
        /// The constructor sets nothing, so a new instance holds only the field defaults: 0, false,
        /// DateTime.MinValue or null.
        /// </summary>
        public spUserSelectByOldID_Result() {}
        
        public Int32 UserID {
            get => userID;
            set => userID = value;
        }
        public Nullable<Int32> ParentID {
            get => parentID;
            set => parentID = value;
        }
        public System.DateTime UserCreated {
            get => userCreated;
            set => userCreated = value;
        }
        public string UserName {
            get => userName;
            set => userName = value;
        }
        /// <summary>
        /// Get and set pass the array reference itself, with no copy, so changing the bytes of the
        /// returned array changes this object's stored value, and a caller changing an array after
        /// assigning it changes it here as well.
        /// </summary>
        public byte[] PasswordHash {
            get => passwordHash;
            set => passwordHash = value;
        }
        /// <summary>
        /// Same reference sharing as PasswordHash: the stored array is the caller's instance, not a
        /// copy.
        /// </summary>
        public byte[] EncryptedPassword {
            get => encryptedPassword;
            set => encryptedPassword = value;
        }
        public Nullable<System.DateTime> PasswordExpires {
            get => passwordExpires;
            set => passwordExpires = value;
        }
        public Boolean UserDisabled {
            get => userDisabled;
            set => userDisabled = value;
        }
        public Nullable<System.DateTime> UserLockedOut {
            get => userLockedOut;
            set => userLockedOut = value;
        }
        public Nullable<System.DateTime> LastLogonAttempt {
            get => lastLogonAttempt;
            set => lastLogonAttempt = value;
        }
        /// <summary>
        /// Nothing adds to or resets this count on its own; it changes only when a caller assigns a
        /// new number.
        /// </summary>
        public Int32 BadLogonAttempts {
            get => badLogonAttempts;
            set => badLogonAttempts = value;
        }
        public string ChallengeQuestion {
            get => challengeQuestion;
            set => challengeQuestion = value;
        }
        public string ChallengeAnswer {
            get => challengeAnswer;
            set => challengeAnswer = value;
        }
        public Nullable<System.DateTime> UserStarts {
            get => userStarts;
            set => userStarts = value;
        }
        public Nullable<System.DateTime> UserExpires {
            get => userExpires;
            set => userExpires = value;
        }
        public string CourtesyTitle {
            get => courtesyTitle;
            set => courtesyTitle = value;
        }
        public string FirstName {
            get => firstName;
            set => firstName = value;
        }
        public string MiddleName {
            get => middleName;
            set => middleName = value;
        }
        public string LastName {
            get => lastName;
            set => lastName = value;
        }
        public Nullable<Int32> JobTitle {
            get => jobTitle;
            set => jobTitle = value;
        }
        public string Phone {
            get => phone;
            set => phone = value;
        }
        public string EMail {
            get => eMail;
            set => eMail = value;
        }
        public string Address1 {
            get => address1;
            set => address1 = value;
        }
        public string Address2 {
            get => address2;
            set => address2 = value;
        }
        public string City {
            get => city;
            set => city = value;
        }
        public string State {
            get => state;
            set => state = value;
        }
        public string ZipCode {
            get => zipCode;
            set => zipCode = value;
        }
        /// <summary>
        /// Returns the stored Int32 as set; 0 comes back both for an explicit 0 and for a value
        /// never assigned.
        /// </summary>
        public Int32 TimeOut {
            get => timeOut;
            set => timeOut = value;
        }
        public string Company {
            get => company;
            set => company = value;
        }
        public string IMAddress {
            get => imAddress;
            set => imAddress = value;
        }
        public string Mobile {
            get => mobile;
            set => mobile = value;
        }
        public string Fax {
            get => fax;
            set => fax = value;
        }
        /// <summary>
        /// Returns the raw Byte; no set of allowed values is enforced here, so any 0 to 255 value
        /// round-trips.
        /// </summary>
        public Byte UserType {
            get => userType;
            set => userType = value;
        }
        public Boolean ContactProxy {
            get => contactProxy;
            set => contactProxy = value;
        }
        public Nullable<Int32> SecurityUserID {
            get => securityUserID;
            set => securityUserID = value;
        }
        /// <summary>
        /// Reads and writes the companyID field; the fd prefix belongs only to the property name.
        /// </summary>
        public Nullable<Int32> fdCompanyID {
            get => companyID;
            set => companyID = value;
        }
        /// <summary>
        /// Reads and writes the country field; as with fdCompanyID, the property and field names
        /// differ.
        /// </summary>
        public Nullable<Int32> fdCountry {
            get => country;
            set => country = value;
        }
        public string Comments {
            get => comments;
            set => comments = value;
        }
        /// <summary>
        /// The last nullable date; null and any DateTime, including past ones, are stored
        /// unchanged.
        /// </summary>
        public Nullable<System.DateTime> LogonGracePeriodEndDate {
            get => logonGracePeriodEndDate;
            set => logonGracePeriodEndDate = value;
        }
    }
}

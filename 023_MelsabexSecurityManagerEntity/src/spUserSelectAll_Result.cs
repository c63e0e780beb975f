/*
 * Holds a flat set of values in private fields. Each field is exposed through a public property
 * whose getter returns the field and whose setter stores the incoming value unchanged. There is no
 * constructor, no validation and no computed state, so the code that fills an instance decides
 * every value and any reader sees exactly that. Value-typed members that can be absent use
 * System.Nullable, while strings and byte arrays can hold null on their own. Every backing field
 * is hidden from the debugger, so inspecting an instance shows only the properties.
 */
namespace Melsabex.SecurityManager.Entity
{
    
    /// <summary>
    /// Has only the implicit public parameterless constructor, so an instance starts empty and is
    /// filled property by property, for example with an object initializer or by code that sets
    /// properties by name through reflection. Until a property is set, int and byte members read 0
    /// and bool members read false. UserCreated reads default(DateTime), and every string, byte
    /// array and Nullable member reads null.
    /// </summary>
    public class spUserSelectAll_Result
    {
        /// <summary>
        /// DebuggerBrowsableState.Never keeps this field out of debugger variable windows, while
        /// the UserID property still shows the same value, so the value does not appear twice. The
        /// same attribute sits on every field below for the same reason.
        /// </summary>
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private int userID;

        /// <summary>
        /// Nullable&lt;int&gt; lets ParentID report no value separately from 0. Reading
        /// ParentID.Value while HasValue is false throws InvalidOperationException, so callers
        /// check HasValue or use GetValueOrDefault.
        /// </summary>
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Nullable<int> parentID;

        /// <summary>
        /// A plain DateTime, not nullable, so an instance whose UserCreated was never set reads
        /// default(DateTime) rather than null. Code that needs to detect an unknown value must
        /// compare against default(DateTime) explicitly.
        /// </summary>
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.DateTime userCreated;

        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string userName;

        /// <summary>
        /// The getter hands back this same array reference and the setter keeps the caller's
        /// reference. Changing an element of the returned array therefore changes what this
        /// instance holds. Copy the array first, for example with Clone, if later edits must not
        /// show through.
        /// </summary>
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private byte[] passwordHash;
    
        /// <summary>
        /// Same reference behaviour as passwordHash: no copy is made on get or set, and null is
        /// stored as given.
        /// </summary>
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private byte[] encryptedPassword;
    
        /// <summary>
        /// This field, along with userLockedOut, lastLogonAttempt, userStarts, userExpires and
        /// logonGracePeriodEndDate, holds null when no date is present. Nothing in this class
        /// compares any of them to the current time.
        /// </summary>
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Nullable<System.DateTime> passwordExpires;
    
        /// <summary>
        /// A bool cannot be null, so a missing value shows up as false.
        /// </summary>
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private bool userDisabled;
    
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Nullable<System.DateTime> userLockedOut;
    
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Nullable<System.DateTime> lastLogonAttempt;
    
        /// <summary>
        /// Stored with no lower or upper bound, so the setter accepts a negative count unchanged.
        /// </summary>
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private int badLogonAttempts;
    
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string challengeQuestion;
    
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string challengeAnswer;
    
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Nullable<System.DateTime> userStarts;
    
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Nullable<System.DateTime> userExpires;
    
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string courtesyTitle;
    
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string firstName;
    
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string middleName;
    
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string lastName;
    
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Nullable<int> jobTitle;
    
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string phone;
    
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string eMail;
    
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string address1;
    
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string address2;
    
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string city;
    
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string state;
    
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string zipCode;
    
        /// <summary>
        /// An int with no range check. The class does not define the unit, so the meaning of a
        /// value such as 20 rests entirely on the code that fills and reads it.
        /// </summary>
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private int timeOut;
    
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string company;
    
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string imAddress;
    
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string mobile;
    
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string fax;
    
        /// <summary>
        /// A byte limits values to 0 through 255. Assigning a larger int needs an explicit cast,
        /// which wraps in an unchecked context: 300 becomes 44 (300 minus 256).
        /// </summary>
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private byte userType;
    
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private bool contactProxy;
    
        /// <summary>
        /// securityUserID, companyID and country are Nullable&lt;int&gt;, so each can be absent on
        /// its own, unlike UserID, which is a non-nullable int.
        /// </summary>
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Nullable<int> securityUserID;
    
        /// <summary>
        /// This field is exposed through the property fdCompanyID, and there is no property named
        /// CompanyID. Searches or renames that go by field name have to follow that mapping, and
        /// the same holds for country and fdCountry below.
        /// </summary>
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Nullable<int> companyID;
    
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Nullable<int> country;
    
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private string comments;
    
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Nullable<System.DateTime> logonGracePeriodEndDate;
    
        /// <summary>
        /// active is an int while userDisabled is a bool, and the class applies no rule tying the
        /// two together. Any int value, including a negative one, is stored as given.
        /// </summary>
        [System.Diagnostics.DebuggerBrowsableAttribute(System.Diagnostics.DebuggerBrowsableState.Never)]
        private int active;

        /// <summary>
        /// The properties below are straight pass-throughs with no side effects or change
        /// notification. Setting one never updates another, so setting UserDisabled leaves Active
        /// untouched.
        /// </summary>
        public int UserID
        {
            get
            {
                return this.userID;
            }
            set
            {
                this.userID = value;
            }
        }

        public System.Nullable<int> ParentID
        {
            get
            {
                return this.parentID;
            }
            set
            {
                this.parentID = value;
            }
        }
        
        public System.DateTime UserCreated
        {
            get
            {
                return this.userCreated;
            }
            set
            {
                this.userCreated = value;
            }
        }
        
        public string UserName
        {
            get
            {
                return this.userName;
            }
            set
            {
                this.userName = value;
            }
        }
        
        /// <summary>
        /// Comparing two instances' PasswordHash values with == compares array references, not
        /// contents. Two arrays with equal bytes compare unequal unless an element-wise comparison
        /// such as SequenceEqual is used.
        /// </summary>
        public byte[] PasswordHash
        {
            get
            {
                return this.passwordHash;
            }
            set
            {
                this.passwordHash = value;
            }
        }
        
        public byte[] EncryptedPassword
        {
            get
            {
                return this.encryptedPassword;
            }
            set
            {
                this.encryptedPassword = value;
            }
        }
        
        public System.Nullable<System.DateTime> PasswordExpires
        {
            get
            {
                return this.passwordExpires;
            }
            set
            {
                this.passwordExpires = value;
            }
        }
        
        public bool UserDisabled
        {
            get
            {
                return this.userDisabled;
            }
            set
            {
                this.userDisabled = value;
            }
        }
        
        public System.Nullable<System.DateTime> UserLockedOut
        {
            get
            {
                return this.userLockedOut;
            }
            set
            {
                this.userLockedOut = value;
            }
        }
        
        public System.Nullable<System.DateTime> LastLogonAttempt
        {
            get
            {
                return this.lastLogonAttempt;
            }
            set
            {
                this.lastLogonAttempt = value;
            }
        }
        
        /// <summary>
        /// The setter only stores, so an increment is a read-then-write through both accessors:
        /// BadLogonAttempts++ reads 2 and then sets 3.
        /// </summary>
        public int BadLogonAttempts
        {
            get
            {
                return this.badLogonAttempts;
            }
            set
            {
                this.badLogonAttempts = value;
            }
        }
        
        public string ChallengeQuestion
        {
            get
            {
                return this.challengeQuestion;
            }
            set
            {
                this.challengeQuestion = value;
            }
        }
        
        /// <summary>
        /// Stored and returned exactly as assigned; this class applies no transformation to the
        /// string.
        /// </summary>
        public string ChallengeAnswer
        {
            get
            {
                return this.challengeAnswer;
            }
            set
            {
                this.challengeAnswer = value;
            }
        }
        
        public System.Nullable<System.DateTime> UserStarts
        {
            get
            {
                return this.userStarts;
            }
            set
            {
                this.userStarts = value;
            }
        }
        
        public System.Nullable<System.DateTime> UserExpires
        {
            get
            {
                return this.userExpires;
            }
            set
            {
                this.userExpires = value;
            }
        }
        
        public string CourtesyTitle
        {
            get
            {
                return this.courtesyTitle;
            }
            set
            {
                this.courtesyTitle = value;
            }
        }
        
        public string FirstName
        {
            get
            {
                return this.firstName;
            }
            set
            {
                this.firstName = value;
            }
        }
        
        public string MiddleName
        {
            get
            {
                return this.middleName;
            }
            set
            {
                this.middleName = value;
            }
        }
        
        public string LastName
        {
            get
            {
                return this.lastName;
            }
            set
            {
                this.lastName = value;
            }
        }
        
        public System.Nullable<int> JobTitle
        {
            get
            {
                return this.jobTitle;
            }
            set
            {
                this.jobTitle = value;
            }
        }
        
        public string Phone
        {
            get
            {
                return this.phone;
            }
            set
            {
                this.phone = value;
            }
        }
        
        public string EMail
        {
            get
            {
                return this.eMail;
            }
            set
            {
                this.eMail = value;
            }
        }
        
        public string Address1
        {
            get
            {
                return this.address1;
            }
            set
            {
                this.address1 = value;
            }
        }
        
        public string Address2
        {
            get
            {
                return this.address2;
            }
            set
            {
                this.address2 = value;
            }
        }
        
        public string City
        {
            get
            {
                return this.city;
            }
            set
            {
                this.city = value;
            }
        }
        
        public string State
        {
            get
            {
                return this.state;
            }
            set
            {
                this.state = value;
            }
        }
        
        public string ZipCode
        {
            get
            {
                return this.zipCode;
            }
            set
            {
                this.zipCode = value;
            }
        }
        
        public int TimeOut
        {
            get
            {
                return this.timeOut;
            }
            set
            {
                this.timeOut = value;
            }
        }
        
        public string Company
        {
            get
            {
                return this.company;
            }
            set
            {
                this.company = value;
            }
        }
        
        public string IMAddress
        {
            get
            {
                return this.imAddress;
            }
            set
            {
                this.imAddress = value;
            }
        }
        
        public string Mobile
        {
            get
            {
                return this.mobile;
            }
            set
            {
                this.mobile = value;
            }
        }
        
        public string Fax
        {
            get
            {
                return this.fax;
            }
            set
            {
                this.fax = value;
            }
        }
        
        public byte UserType
        {
            get
            {
                return this.userType;
            }
            set
            {
                this.userType = value;
            }
        }
        
        public bool ContactProxy
        {
            get
            {
                return this.contactProxy;
            }
            set
            {
                this.contactProxy = value;
            }
        }
        
        public System.Nullable<int> SecurityUserID
        {
            get
            {
                return this.securityUserID;
            }
            set
            {
                this.securityUserID = value;
            }
        }
        
        /// <summary>
        /// The property name carries the fd prefix while its backing field is companyID. Code that
        /// binds by property name, such as reflection or data mapping, must use fdCompanyID.
        /// </summary>
        public System.Nullable<int> fdCompanyID
        {
            get
            {
                return this.companyID;
            }
            set
            {
                this.companyID = value;
            }
        }
        
        /// <summary>
        /// Reads and writes the country field as an int?, unlike the string Country in
        /// spUserSelectByIDs_Result. A value therefore cannot be assigned across the two types
        /// without a conversion.
        /// </summary>
        public System.Nullable<int> fdCountry
        {
            get
            {
                return this.country;
            }
            set
            {
                this.country = value;
            }
        }
        
        public string Comments
        {
            get
            {
                return this.comments;
            }
            set
            {
                this.comments = value;
            }
        }
        
        public System.Nullable<System.DateTime> LogonGracePeriodEndDate
        {
            get
            {
                return this.logonGracePeriodEndDate;
            }
            set
            {
                this.logonGracePeriodEndDate = value;
            }
        }
        
        /// <summary>
        /// Returns the int active field unchanged; nothing here converts it to or from a bool.
        /// </summary>
        public int Active
        {
            get
            {
                return this.active;
            }
            set
            {
                this.active = value;
            }
        }
    }
}

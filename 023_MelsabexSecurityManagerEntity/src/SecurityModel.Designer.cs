namespace Melsabex.SecurityManager.Entity {
    using System;
    
    
    /// <summary>
    /// There are no comments for spMigrationUserInsertCommand_Result in the schema.
    /// </summary>
    public class spMigrationUserInsertCommand_Result {
        private int _userID;

        private Nullable<int> _parentID;

        private string _username;

        private byte[] _passwordHash;

        private byte[] _encryptedPassword;

        private Nullable<System.DateTime> _passwordExpires;

        private bool _userDisabled;

        private Nullable<System.DateTime> _userLockedOut;

        private Nullable<System.DateTime> _userStarts;

        private Nullable<System.DateTime> _userExpires;

        private string _courtesyTitle;

        private string _firstName;

        private string _middleName;

        private string _lastName;

        private Nullable<int> _jobTitle;

        private string _phone;

        private string _eMail;

        private string _address1;

        private string _address2;

        private string _city;

        private string _state;

        private string _zipCode;

        private int _timeOut;

        private string _company;

        private Nullable<int> _securityUserID;
        
        public int UserID {
            get {
                return this._userID;
            }
            set {
                this._userID = value;
            }
        }
        
        public Nullable<int> ParentID {
            get {
                return this._parentID;
            }
            set {
                this._parentID = value;
            }
        }
        
        public string Username {
            get {
                return this._username;
            }
            set {
                this._username = value;
            }
        }
        
        public byte[] PasswordHash {
            get {
                return this._passwordHash;
            }
            set {
                this._passwordHash = value;
            }
        }
        
        public byte[] EncryptedPassword {
            get {
                return this._encryptedPassword;
            }
            set {
                this._encryptedPassword = value;
            }
        }
        
        public Nullable<System.DateTime> PasswordExpires {
            get {
                return this._passwordExpires;
            }
            set {
                this._passwordExpires = value;
            }
        }
        
        public bool UserDisabled {
            get {
                return this._userDisabled;
            }
            set {
                this._userDisabled = value;
            }
        }
        
        public Nullable<System.DateTime> UserLockedOut {
            get {
                return this._userLockedOut;
            }
            set {
                this._userLockedOut = value;
            }
        }
        
        public Nullable<System.DateTime> UserStarts {
            get {
                return this._userStarts;
            }
            set {
                this._userStarts = value;
            }
        }
        
        public Nullable<System.DateTime> UserExpires {
            get {
                return this._userExpires;
            }
            set {
                this._userExpires = value;
            }
        }
        
        public string CourtesyTitle {
            get {
                return this._courtesyTitle;
            }
            set {
                this._courtesyTitle = value;
            }
        }
        
        public string FirstName {
            get {
                return this._firstName;
            }
            set {
                this._firstName = value;
            }
        }
        
        public string MiddleName {
            get {
                return this._middleName;
            }
            set {
                this._middleName = value;
            }
        }
        
        public string LastName {
            get {
                return this._lastName;
            }
            set {
                this._lastName = value;
            }
        }
        
        public Nullable<int> JobTitle {
            get {
                return this._jobTitle;
            }
            set {
                this._jobTitle = value;
            }
        }
        
        public string Phone {
            get {
                return this._phone;
            }
            set {
                this._phone = value;
            }
        }
        
        public string EMail {
            get {
                return this._eMail;
            }
            set {
                this._eMail = value;
            }
        }
        
        public string Address1 {
            get {
                return this._address1;
            }
            set {
                this._address1 = value;
            }
        }
        
        public string Address2 {
            get {
                return this._address2;
            }
            set {
                this._address2 = value;
            }
        }
        
        public string City {
            get {
                return this._city;
            }
            set {
                this._city = value;
            }
        }
        
        public string State {
            get {
                return this._state;
            }
            set {
                this._state = value;
            }
        }
        
        public string ZipCode {
            get {
                return this._zipCode;
            }
            set {
                this._zipCode = value;
            }
        }
        
        public int TimeOut {
            get {
                return this._timeOut;
            }
            set {
                this._timeOut = value;
            }
        }
        
        public string Company {
            get {
                return this._company;
            }
            set {
                this._company = value;
            }
        }
        
        public Nullable<int> SecurityUserID {
            get {
                return this._securityUserID;
            }
            set {
                this._securityUserID = value;
            }
        }
    }
    
    /// <summary>
    /// There are no comments for spPageGetByMenuIDURLAppID_Result in the schema.
    /// </summary>
    public class spPageGetByMenuIDURLAppID_Result {
        private int _pageID;

        private string _description;

        private string _fdPageCode;
        
        public int PageID {
            get {
                return this._pageID;
            }
            set {
                this._pageID = value;
            }
        }
        
        public string Description {
            get {
                return this._description;
            }
            set {
                this._description = value;
            }
        }
        
        public string fdPageCode {
            get {
                return this._fdPageCode;
            }
            set {
                this._fdPageCode = value;
            }
        }
    }
    
    /// <summary>
    /// There are no comments for spPageSelectByAppID_Result in the schema.
    /// </summary>
    public class spPageSelectByAppID_Result {
        private int _pageID;

        private string _description;
        
        public int PageID {
            get {
                return this._pageID;
            }
            set {
                this._pageID = value;
            }
        }
        
        public string Description {
            get {
                return this._description;
            }
            set {
                this._description = value;
            }
        }
    }
    
    /// <summary>
    /// There are no comments for spPrivilegeSelectByApplicationIDUserID_Result in the schema.
    /// </summary>
    public class spPrivilegeSelectByApplicationIDUserID_Result {
        private Nullable<int> _fdPrivilegeID;

        private string _fdPrivilegeName;
        
        public Nullable<int> fdPrivilegeID {
            get {
                return this._fdPrivilegeID;
            }
            set {
                this._fdPrivilegeID = value;
            }
        }
        
        public string fdPrivilegeName {
            get {
                return this._fdPrivilegeName;
            }
            set {
                this._fdPrivilegeName = value;
            }
        }
    }
    
    /// <summary>
    /// There are no comments for spPrivilegeSelectByName_Result in the schema.
    /// </summary>
    public class spPrivilegeSelectByName_Result {
        private int _privilegeID;

        private Nullable<int> _parentID;

        private string _name;

        private string _description;

        private Nullable<int> _privilegeType;

        private bool _privilegeDefault;

        private int _applicationID;

        private Nullable<int> _securitySysRightID;

        private string _securityRightCode;

        private bool _securityOldSystemOnly;

        private string _fdPrivilegeCode;

        private System.DateTime _createDate;
        
        public int PrivilegeID {
            get {
                return this._privilegeID;
            }
            set {
                this._privilegeID = value;
            }
        }
        
        public Nullable<int> ParentID {
            get {
                return this._parentID;
            }
            set {
                this._parentID = value;
            }
        }
        
        public string Name {
            get {
                return this._name;
            }
            set {
                this._name = value;
            }
        }
        
        public string Description {
            get {
                return this._description;
            }
            set {
                this._description = value;
            }
        }
        
        public Nullable<int> PrivilegeType {
            get {
                return this._privilegeType;
            }
            set {
                this._privilegeType = value;
            }
        }
        
        public bool PrivilegeDefault {
            get {
                return this._privilegeDefault;
            }
            set {
                this._privilegeDefault = value;
            }
        }
        
        public int ApplicationID {
            get {
                return this._applicationID;
            }
            set {
                this._applicationID = value;
            }
        }
        
        public Nullable<int> SecuritySysRightID {
            get {
                return this._securitySysRightID;
            }
            set {
                this._securitySysRightID = value;
            }
        }
        
        public string SecurityRightCode {
            get {
                return this._securityRightCode;
            }
            set {
                this._securityRightCode = value;
            }
        }
        
        public bool SecurityOldSystemOnly {
            get {
                return this._securityOldSystemOnly;
            }
            set {
                this._securityOldSystemOnly = value;
            }
        }
        
        public string fdPrivilegeCode {
            get {
                return this._fdPrivilegeCode;
            }
            set {
                this._fdPrivilegeCode = value;
            }
        }
        
        public System.DateTime CreateDate {
            get {
                return this._createDate;
            }
            set {
                this._createDate = value;
            }
        }
    }
    
    /// <summary>
    /// There are no comments for spPrivilegesFetchForGroupMaintenanceByAppIDGroupID_Result in the
    /// schema.
    /// </summary>
    public class spPrivilegesFetchForGroupMaintenanceByAppIDGroupID_Result {
        private int _privilegeID;

        private Nullable<int> _parentID;

        private string _name;

        private string _description;

        private Nullable<int> _privilegeType;

        private bool _privilegeDefault;

        private Nullable<int> _applicationID;

        private Nullable<int> _securitySysRightID;

        private string _securityRightCode;

        private bool _securityOldSystemOnly;

        private string _fdPrivilegeCode;

        private System.DateTime _createDate;

        private int _fdHasPriv;

        private string _applicationName;
        
        public int PrivilegeID {
            get {
                return this._privilegeID;
            }
            set {
                this._privilegeID = value;
            }
        }
        
        public Nullable<int> ParentID {
            get {
                return this._parentID;
            }
            set {
                this._parentID = value;
            }
        }
        
        public string Name {
            get {
                return this._name;
            }
            set {
                this._name = value;
            }
        }
        
        public string Description {
            get {
                return this._description;
            }
            set {
                this._description = value;
            }
        }
        
        public Nullable<int> PrivilegeType {
            get {
                return this._privilegeType;
            }
            set {
                this._privilegeType = value;
            }
        }
        
        public bool PrivilegeDefault {
            get {
                return this._privilegeDefault;
            }
            set {
                this._privilegeDefault = value;
            }
        }
        
        public Nullable<int> ApplicationID {
            get {
                return this._applicationID;
            }
            set {
                this._applicationID = value;
            }
        }
        
        public Nullable<int> SecuritySysRightID {
            get {
                return this._securitySysRightID;
            }
            set {
                this._securitySysRightID = value;
            }
        }
        
        public string SecurityRightCode {
            get {
                return this._securityRightCode;
            }
            set {
                this._securityRightCode = value;
            }
        }
        
        public bool SecurityOldSystemOnly {
            get {
                return this._securityOldSystemOnly;
            }
            set {
                this._securityOldSystemOnly = value;
            }
        }
        
        public string fdPrivilegeCode {
            get {
                return this._fdPrivilegeCode;
            }
            set {
                this._fdPrivilegeCode = value;
            }
        }
        
        public System.DateTime CreateDate {
            get {
                return this._createDate;
            }
            set {
                this._createDate = value;
            }
        }
        
        public int fdHasPriv {
            get {
                return this._fdHasPriv;
            }
            set {
                this._fdHasPriv = value;
            }
        }
        
        public string ApplicationName {
            get {
                return this._applicationName;
            }
            set {
                this._applicationName = value;
            }
        }
    }
    
    /// <summary>
    /// There are no comments for spPrivilegesFetchForUserMaintenanceByAppID_Result in the schema.
    /// </summary>
    public class spPrivilegesFetchForUserMaintenanceByAppID_Result {
        private int _privilegeID;

        private string _privilegeName;

        private int _applicationID;

        private Nullable<int> _groupID;

        private string _groupName;

        private bool _explicitDenial;

        private string _fdAssignmentType;

        private string _fdAssignmentGroup;

        private int _fdHasPriv;

        private string _applicationName;

        private Nullable<int> _privilegeType;
        
        public int PrivilegeID {
            get {
                return this._privilegeID;
            }
            set {
                this._privilegeID = value;
            }
        }
        
        public string PrivilegeName {
            get {
                return this._privilegeName;
            }
            set {
                this._privilegeName = value;
            }
        }
        
        public int ApplicationID {
            get {
                return this._applicationID;
            }
            set {
                this._applicationID = value;
            }
        }
        
        public Nullable<int> GroupID {
            get {
                return this._groupID;
            }
            set {
                this._groupID = value;
            }
        }
        
        public string GroupName {
            get {
                return this._groupName;
            }
            set {
                this._groupName = value;
            }
        }
        
        public bool ExplicitDenial {
            get {
                return this._explicitDenial;
            }
            set {
                this._explicitDenial = value;
            }
        }
        
        public string fdAssignmentType {
            get {
                return this._fdAssignmentType;
            }
            set {
                this._fdAssignmentType = value;
            }
        }
        
        public string fdAssignmentGroup {
            get {
                return this._fdAssignmentGroup;
            }
            set {
                this._fdAssignmentGroup = value;
            }
        }
        
        public int fdHasPriv {
            get {
                return this._fdHasPriv;
            }
            set {
                this._fdHasPriv = value;
            }
        }
        
        public string ApplicationName {
            get {
                return this._applicationName;
            }
            set {
                this._applicationName = value;
            }
        }
        
        public Nullable<int> PrivilegeType {
            get {
                return this._privilegeType;
            }
            set {
                this._privilegeType = value;
            }
        }
    }
    
    /// <summary>
    /// There are no comments for spRPTExceptionVolumeReport_Result in the schema.
    /// </summary>
    public class spRPTExceptionVolumeReport_Result {
        private string _fdLoginName;

        private string _fdReferrer;

        private Nullable<int> _occurances;

        private string _fdException;

        private Nullable<System.DateTime> _lastdate;
        
        public string fdLoginName {
            get {
                return this._fdLoginName;
            }
            set {
                this._fdLoginName = value;
            }
        }
        
        public string fdReferrer {
            get {
                return this._fdReferrer;
            }
            set {
                this._fdReferrer = value;
            }
        }
        
        public Nullable<int> occurances {
            get {
                return this._occurances;
            }
            set {
                this._occurances = value;
            }
        }
        
        public string fdException {
            get {
                return this._fdException;
            }
            set {
                this._fdException = value;
            }
        }
        
        public Nullable<System.DateTime> lastdate {
            get {
                return this._lastdate;
            }
            set {
                this._lastdate = value;
            }
        }
    }
    
    /// <summary>
    /// There are no comments for spSearchCode_Result in the schema.
    /// </summary>
    public class spSearchCode_Result {
        private string _name;

        private string _type;
        
        public string Name {
            get {
                return this._name;
            }
            set {
                this._name = value;
            }
        }
        
        public string Type {
            get {
                return this._type;
            }
            set {
                this._type = value;
            }
        }
    }
}

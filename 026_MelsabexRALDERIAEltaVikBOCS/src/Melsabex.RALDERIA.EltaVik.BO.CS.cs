/*
 * Business objects that load, validate and write customer records, and that read customer-carrier
 * links, through a database context whose stored procedures are called once per operation. Each
 * instance creates its own RALDERIAEntities context in the parameterless constructor, which every
 * other constructor chains to, and Dispose releases it. The static fetch and max-ID methods open
 * and dispose a short-lived context of their own. A Customer is filled from the database by ID or
 * by name, or from caller values with a new ID set to the current maximum plus one. It is then
 * written with Insert, Save or UpdateActive, each of which runs its matching Validate method first
 * and throws ValidationException when a field is missing. CustomerCarrier only reads.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.Library;
using Melsabex.RALDERIA.EltaVik.Entity;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    /// <summary>
    /// Holds one customer row in nullable properties, so a freshly built object can tell unset
    /// fields from zero or false; the validators depend on that null check.
    /// </summary>
    public class Customer : IDisposable
    {
        #region Properties

        /// <summary>
        /// Null until loaded or assigned. The values constructor sets it to the stored maximum plus
        /// one, and Insert sends that value to the database.
        /// </summary>
        public int? ID { get; set; }
        /// <summary>
        /// Display name in the form 'LastName, FirstName(UserName)', resolved from the security
        /// database only by the ID constructor and only when EndUserID is neither null nor zero.
        /// </summary>
        public string EndUserName { get; set; }
        /// <summary>
        /// Same format as EndUserName, resolved only by the ID constructor when CreatedUserID is
        /// neither null nor zero.
        /// </summary>
        public string CreatedByUserName { get; set; }
        public string CustomerName { get; set; }
        public string Description { get; set; }
        public bool? Active { get; set; }
        public int? PrivilegeID { get; set; }
        public DateTime? CreateDate { get; set; }
        public string AcuityCustomerNumber { get; set; }
        public string CustomerCode { get; set; }
        public int? CreatedUserID { get; set; }
        /// <summary>
        /// ValidateUpdate requires this and EndUserID whenever Active is false.
        /// </summary>
        public DateTime? EndEffectiveDate { get; set; }
        public int? EndUserID { get; set; }

        #endregion

        #region Private Members
        /// <summary>
        /// Context for the customer stored procedures, created per instance and released by
        /// Dispose.
        /// </summary>
        protected RALDERIAEntities _ralderia;
        /// <summary>
        /// Used only to resolve the creator and end-user display names in the ID constructor.
        /// </summary>
        protected SecurityManager.EntityDataModel.SecurityManagerEntities _securityManager;
        /// <summary>
        /// Guards Dispose so the context is released at most once after a successful call.
        /// </summary>
        private bool disposed = false;
        #endregion

        #region Constructors

        /// <summary>
        /// Every other constructor chains here, so both contexts exist before any query runs.
        /// </summary>
        public Customer()
            : base()
        {
            if (_ralderia == null)
            {
                _ralderia = new RALDERIAEntities();
            }
            if (_securityManager == null)
            {
                _securityManager = new SecurityManager.EntityDataModel.SecurityManagerEntities();
            }
        }

        public Customer(int customerID)
            : this()
        {
            // Takes the first row. When none matches, the constructor returns with every property
            // still null, including ID.
            var customer = _ralderia.spCustomerSelectByCustomerID(customerID).FirstOrDefault();
            if (customer == null)
                return;
            this.ID = customerID;
            this.CustomerName = customer.fdCustomerName;
            this.CustomerCode = customer.fdCustomerCode;
            this.CreateDate = customer.fdCreateDate;
            this.Description = customer.fdDescription;
            this.Active = customer.fdActive;
            this.PrivilegeID = customer.fdPrivilegeID;
            this.AcuityCustomerNumber = customer.fdAcuityCustomerNumber;
            this.CreatedUserID = customer.fdCreateUserId;
            this.EndEffectiveDate = customer.fdEndEffectiveDate;
            this.EndUserID = customer.fdEndUserId;
            // Zero and null both mean no creator, so no lookup is made. For example, a
            // CreatedUserID of 7 with a matching user row yields a name in the form 'Last,
            // First(login)'.
            if (this.CreatedUserID != 0 && this.CreatedUserID != null)
            {
                var createdUser = _securityManager.spUserGetByID(this.CreatedUserID).FirstOrDefault();
                if (createdUser != null)
                    this.CreatedByUserName = createdUser.LastName + ", " + createdUser.FirstName + "(" + createdUser.UserName + ")";
            }
            if (this.EndUserID != 0 && this.EndUserID != null)
            {
                var endUser = _securityManager.spUserGetByID(this.EndUserID).FirstOrDefault();
                if (endUser != null)
                    this.EndUserName = endUser.LastName + ", " + endUser.FirstName + "(" + endUser.UserName + ")";
            }
        }

        public Customer(string name)
            : this()
        {
            // Unlike the ID constructor, this path leaves CreatedByUserName and EndUserName null,
            // and it leaves ID null when no row matches.
            var customer = _ralderia.dvo_spGetCustomerByName(name).FirstOrDefault();
            if (customer != null)
            {
                this.ID = customer.fdCustomerID;
                this.CustomerName = customer.fdCustomerName;
                this.CustomerCode = customer.fdCustomerCode;
                this.CreateDate = customer.fdCreateDate;
                this.Description = customer.fdDescription;
                this.Active = customer.fdActive;
                this.PrivilegeID = customer.fdPrivilegeID;
                this.AcuityCustomerNumber = customer.fdAcuityCustomerNumber;
                this.CreatedUserID = customer.fdCreateUserId;
                this.EndEffectiveDate = customer.fdEndEffectiveDate;
                this.EndUserID = customer.fdEndUserId;
            }
        }

        /// <summary>
        /// Builds an unsaved customer from caller values. Active is non-nullable here, so
        /// ValidateInsert's default of true does not apply unless Active is later set to null.
        /// </summary>
        public Customer(
                    string customerName,
                    string description,
                    bool active,
                    int? privilegeID,
                    string acuityCustomerNumber,
                    string customerCode,
                    int? createdUserID,
                    DateTime? endEffectiveDate,
                    int? endUserID)
            : this()
        {
            this.CustomerName = customerName;
            this.CustomerCode = customerCode;
            this.Description = description;
            this.Active = active;
            this.PrivilegeID = privilegeID;
            this.AcuityCustomerNumber = acuityCustomerNumber;
            this.CreatedUserID = createdUserID;
            this.EndEffectiveDate = endEffectiveDate;
            this.EndUserID = endUserID;

            // Reads the current highest ID through its own context and adds one; for example, a
            // stored maximum of 41 gives this customer ID 42. The value is fixed at construction,
            // not at Insert.
            this.ID = SelectMaxID() + 1;
        }

        #endregion

        #region Insert / Update / Valid
        /// <summary>
        /// Validates, then calls the insert procedure with the object's own ID. It returns that ID,
        /// not the procedure's result, so the caller gets whatever ID the object already carried.
        /// </summary>
        public int? Insert()
        {
            ValidateInsert();
            var newID = _ralderia.dbo_spCustomerInsert(
                                                this.ID,
                                                this.CustomerName,
                                                this.Description,
                                                this.Active,
                                                this.PrivilegeID,
                                                this.AcuityCustomerNumber,
                                                this.CustomerCode,
                                                this.CreatedUserID,
                                                this.EndEffectiveDate,
                                                this.EndUserID
                                            ).FirstOrDefault();
            return this.ID;
        }

        /// <summary>
        /// ValidateUpdate throws before any database call when a required field is missing.
        /// Otherwise this returns the first value the update procedure yields.
        /// </summary>
        public int? Save()
        {
            ValidateUpdate();
            var result = _ralderia.spCustomerUpdateByCustomerID(
                                                this.ID,
                                                this.CustomerName,
                                                this.Description,
                                                this.Active,
                                                this.PrivilegeID,
                                                this.AcuityCustomerNumber,
                                                this.CustomerCode,
                                                this.CreatedUserID,
                                                this.EndEffectiveDate,
                                                this.EndUserID
                                            ).FirstOrDefault();
            return result;
        }

        /// <summary>
        /// Changes only the active flag for this ID. ValidateUpdateActive rejects a null or zero ID
        /// and a null Active before the call, and the result's Value is returned.
        /// </summary>
        public int UpdateActive()
        {
            ValidateUpdateActive();
            var result = _ralderia.dbo_spCustomerUpdateActive(
                                                    this.ID,
                                                    this.Active
                                                ).FirstOrDefault();
            return result.Value;
        }

        /// <summary>
        /// Fills a null Active with true before the required checks, so validating also changes the
        /// object. CustomerName must be non-blank, and CreatedUserID must be neither null nor zero.
        /// </summary>
        public void ValidateInsert()
        {
            if (this.Active == null)
            {
                this.Active = true;
            }

            IsRequired(this.CustomerName, "CustomerName", "Insert");
            IsRequired(this.CreatedUserID, "CreatedUserID", "Insert");
        }
        public void ValidateUpdate()
        {
            IsRequired(this.ID, "ID", "Update");
            IsRequired(this.CustomerName, "CustomerName", "Update");
            IsRequired(this.Active, "Active", "Update");
            // The cast cannot throw here, because IsRequired has already thrown on a null Active.
            // Deactivating a customer needs both an end date and the user who ended it.
            if ((bool)this.Active == false)
            {
                IsRequired(this.EndEffectiveDate, "EndEffectiveDate", "Update");
                IsRequired(this.EndUserID, "EndUserID", "Update");

            }
        }
        /// <summary>
        /// Checks its rules inline rather than through IsRequired, so its messages differ from the
        /// other validators.
        /// </summary>
        public void ValidateUpdateActive()
        {
            if (this.ID == null || this.ID.Value == 0)
                throw new ValidationException("ID must be set before update.");
            if (this.Active == null)
                throw new ValidationException("Active must be set before update.");

        }
        /// <summary>
        /// Generic check shared by the validators. Null fails for any type, and then a
        /// type-specific empty value fails: a blank or whitespace string, an int? of 0 or a
        /// decimal? of 0. Other types, such as bool? or DateTime?, are checked for null only.
        /// </summary>
        public void IsRequired<T>(T variableToCheck, string variableName, string action)
        {
            if (variableToCheck == null)
            {
                throw new ValidationException(variableName + " must be set before DmgPrevArea " + action + " ");
            }
            // typeof(T) is the declared type, so a string passed in as object would skip the blank
            // check.
            if (typeof(T) == typeof(string))
            {
                if ((variableToCheck as string).Trim().Equals(""))
                {
                    throw new ValidationException(variableName + " must be set before DmgPrevArea " + action + " ");
                }
            }
            if (typeof(T) == typeof(int?))
            {
                if ((variableToCheck as int?) == 0)
                {
                    throw new ValidationException(variableName + " must be set before DmgPrevArea " + action + " ");
                }
            }
            if (typeof(T) == typeof(decimal?))
            {
                if ((variableToCheck as decimal?) == 0)
                {
                    throw new ValidationException(variableName + " must be set before DmgPrevArea " + action + " ");
                }
            }
        }
        #endregion

        #region Static Fetch Methods
        /// <summary>
        /// Opens its own context, so it can be called without an instance. ToList reads every row
        /// before the using block disposes the context.
        /// </summary>
        public static List<spCustomerSelectByUserID_Result> FetchByUserID(int userID)
        {
            using (var _ralderia = new RALDERIAEntities())
            {
                return _ralderia.spCustomerSelectByUserID(userID, true).ToList();
            }
        }
        /// <summary>
        /// Like FetchByUserID, this materializes all rows before its private context is disposed.
        /// </summary>
        public static List<spCustomerSelectAll_Result> FetchAll()
        {
            using (var _ralderia = new RALDERIAEntities())
            {
                return _ralderia.spCustomerSelectAll().ToList();
            }
        }
        #endregion

        #region Select 
       
        #region Select Scalar
        /// <summary>
        /// Takes the first row's fdCustomerID from the max-ID procedure and unwraps it with Value,
        /// which throws InvalidOperationException if that column is null.
        /// </summary>
        public static int SelectMaxID()
        {
            using (var _ralderia = new RALDERIAEntities())
            {
                var maxID = _ralderia.dbo_spCustomerSelectMaxID().FirstOrDefault().fdCustomerID;
                return maxID.Value;
            }
        }

        #endregion

        #endregion

        #region Dispose
        /// <summary>
        /// Implement the IDisposable Interface
        /// </summary>
        public void Dispose()
        {
            Dispose(true);
            // This object will be cleaned up by the Dispose method.
            // Therefore, you should call GC.SupressFinalize to
            // take this object off the finalization queue 
            // and prevent finalization code for this object
            // from executing a second time.
            GC.SuppressFinalize(this);
        }

        // Dispose(bool disposing) executes in two distinct scenarios.
        // If disposing equals true, the method has been called directly
        // or indirectly by a user's code. Managed and unmanaged resources
        // can be disposed.
        // If disposing equals false, the method has been called by the 
        // runtime from inside the finalizer and you should not reference 
        // other objects. Only unmanaged resources can be disposed.
        protected virtual void Dispose(bool disposing)
        {
            // Check to see if Dispose has already been called.
            if (!this.disposed)
            {
                // Any exception from releasing the context is caught and dropped. That leaves
                // disposed false, so a later Dispose call tries again.
                try
                {
                    if (disposing)
                    {
                    }
                    _ralderia.Dispose();
                    // Note disposing has been done.
                    disposed = true;
                }
                catch (Exception)
                {
                }
            }
        }
        #endregion
    }
    /// <summary>
    /// Read-only view of the link between a customer and a carrier, holding the customer's own code
    /// and SCAC for that carrier.
    /// </summary>
    public class CustomerCarrier : IDisposable
    {
        #region Properties

        public int? ID { get; set; }
        /// <summary>
        /// Non-nullable, so it reads 0 when a lookup by code finds no row, while ID stays null.
        /// </summary>
        public int CarrierID { get; set; }
        public string CustomerCarrierCode { get; set; }
        public string CustomerSCAC { get; set; }

        #endregion

        #region Private Members
        protected RALDERIAEntities _ralderia;
        private bool disposed = false;
        #endregion

        #region Constructors

        /// <summary>
        /// Both lookup constructors chain here, so the context exists before their queries run.
        /// </summary>
        public CustomerCarrier()
            : base()
        {
            if (_ralderia == null)
            {
                _ralderia = new RALDERIAEntities();
            }
        }

        /// <summary>
        /// CarrierID comes from the argument even when no row matches; ID, code and SCAC stay null
        /// in that case.
        /// </summary>
        public CustomerCarrier(int customerID, int carrierID)
            : this()
        {
            var customerCarrier = _ralderia.spCustomerCarrierFetchByCustomerIDCarrierID(customerID, carrierID).FirstOrDefault();
            if (customerCarrier != null)
            {
                this.ID = customerCarrier.fdCustomerCarrierID;
                this.CustomerCarrierCode = customerCarrier.fdCustomerCarrierCode;
                this.CarrierID = carrierID;
                this.CustomerSCAC = customerCarrier.fdCustomerSCAC;
            }
        }

        /// <summary>
        /// Looks up by the customer's own carrier code. Here CarrierID comes from the row, so it
        /// stays 0 when nothing matches.
        /// </summary>
        public CustomerCarrier(int customerID, string customerCarrierCode)
            : this()
        {
            var customerCarrier = _ralderia.dbo_spCustomerCarrierSelectByCustomerIDCarrierCode(customerID, customerCarrierCode).FirstOrDefault();
            if (customerCarrier != null)
            {
                this.ID = customerCarrier.fdCustomerCarrierID;
                this.CustomerCarrierCode = customerCarrier.fdCustomerCarrierCode;
                this.CarrierID = customerCarrier.fdCarrierID;
                this.CustomerSCAC = customerCarrier.fdCustomerSCAC;
            }
        }

        #endregion

        #region Dispose
        /// <summary>
        /// Implement the IDisposable Interface
        /// </summary>
        public void Dispose()
        {
            Dispose(true);
            // This object will be cleaned up by the Dispose method.
            // Therefore, you should call GC.SupressFinalize to
            // take this object off the finalization queue 
            // and prevent finalization code for this object
            // from executing a second time.
            GC.SuppressFinalize(this);
        }

        // Dispose(bool disposing) executes in two distinct scenarios.
        // If disposing equals true, the method has been called directly
        // or indirectly by a user's code. Managed and unmanaged resources
        // can be disposed.
        // If disposing equals false, the method has been called by the 
        // runtime from inside the finalizer and you should not reference 
        // other objects. Only unmanaged resources can be disposed.
        protected virtual void Dispose(bool disposing)
        {
            // Check to see if Dispose has already been called.
            if (!this.disposed)
            {
                // As in Customer, a failure while releasing the context is swallowed and leaves
                // disposed false, so a later call retries.
                try
                {
                    if (disposing)
                    {
                    }
                    _ralderia.Dispose();
                    // Note disposing has been done.
                    disposed = true;
                }
                catch (Exception)
                {
                }
            }
        }
        #endregion
    }
}

/*
 * Maps manufacturer rows from stored procedures onto Manufacturer objects, and sends inserts,
 * active-flag updates and privilege-filtered queries to the database. The two constructors each
 * load one row, by name or by ID, through a short-lived context. The static methods each open, use
 * and dispose their own context, so they share no state and need no call order. The ralderia and
 * securityManager properties hold per-instance contexts built only when first read. Query results
 * are turned into lists before their context is disposed.
 */
using System.Collections.Generic;
using System.Linq;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class Manufacturer
    {
        #region Declarations
        /// <summary>
        /// Cached context for instances; it is created on first read of ralderia and kept, while the
        /// static methods below each open and dispose their own context.
        /// </summary>
        protected Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities _ralderia;
        protected Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities ralderia
        {
            get
            {
                if (_ralderia == null)
                {
                    _ralderia = new Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities();
                }
                return _ralderia;
            }
            set { _ralderia = value; }
        }

        protected Melsabex.SecurityManager.EntityDataModel.SecurityManagerEntities _securityManager;
        protected Melsabex.SecurityManager.EntityDataModel.SecurityManagerEntities securityManager
        {
            get
            {
                if (_securityManager == null)
                {
                    _securityManager = new Melsabex.SecurityManager.EntityDataModel.SecurityManagerEntities();
                }
                return _securityManager;
            }
            set { _securityManager = value; }
        }
        #endregion

        public int ID { get; set; }
        public string Name { get; set; }
        public int? PrivilegeID { get; set; }
        public int? IDMCompanyID { get; set; }
        public bool Active { get; set; }

        /// <summary>
        /// Use for Insert
        /// </summary>
        public Manufacturer() { }

        /// <summary>
        /// Constructor by manufacturerName
        /// This constructor is the same as SpManufacturerFetchByManufacturerName_Result
        /// </summary>
        public Manufacturer(string manufacturerName)
        {
            // When the procedure returns no row, man stays null and the object keeps its defaults,
            // so an unknown name yields ID 0 and Name null; only ID and Name are copied, and
            // PrivilegeID, IDMCompanyID and Active stay unset.
            Entity.spManufacturerFetchByManufacturerName_Result man;
            using (var context = new EntityDataModel.RALDERIAEntities())
            {
                man = context.spManufacturerFetchByManufacturerName(manufacturerName).FirstOrDefault();
            }
            if (man != null)
            {
                this.ID = man.fdManufacturerID;
                this.Name = man.fdManufacturerName;
            }
        }

        /// <summary>
        /// All five properties are copied from the first row the procedure returns; the row is held
        /// in a local so the context can be disposed before the fields are assigned.
        /// </summary>
        public Manufacturer(int manufacturerID)
        {
            Entity.spManufacturerSelectByID_Result man;
            using (var context = new EntityDataModel.RALDERIAEntities())
            {
                man = context.spManufacturerSelectByID(manufacturerID).FirstOrDefault();
            }
            this.ID = man.fdManufacturerID;
            this.Name = man.fdManufacturerName;
            this.PrivilegeID = man.fdPrivilegeID;
            this.Active = man.fdActive;
            this.IDMCompanyID = man.fdIDMCompanyID;
        }

        /// <summary>
        /// Returns the first value the insert procedure yields; reading Value requires that value
        /// to be non-null, otherwise InvalidOperationException is thrown.
        /// </summary>
        public static int Insert(int manufacturerID, string name, bool active, int? privilegeID, int? idmCompanyID)
        {
            using (var context = new EntityDataModel.RALDERIAEntities())
            {
                int? result = context.dbo_spManufacturerInsert(manufacturerID, name, active, privilegeID, idmCompanyID).FirstOrDefault();
                return result.Value;
            }
        }

        /// <summary>
        /// Only the active flag is sent; the result is the procedure's first integer, read the same
        /// way as in Insert.
        /// </summary>
        public static int Update(int manufacturerID,bool isActive)
        {
            using(var context = new EntityDataModel.RALDERIAEntities())
            {
                int? result = context.dbo_spManufcatuerUpdate(manufacturerID,isActive).FirstOrDefault();
                return result.Value;
            }
        }

        public static List<Manufacturer> SelectAllByUserPrivileges(int userID)
        {
            int? userIDParam = userID;
            using (var context = new EntityDataModel.RALDERIAEntities())
            {
               // Passing 0 as the customer argument separates this call from FetchByCustomerID,
               // which sends a real customer ID to the same procedure.
               var manufacturers =  context.spManufacturerSelectByCustomerIDUserPrivilege(userIDParam, 0);
               // Each row is copied into a new Manufacturer, and ToList runs the query while the
               // context is still open; returning the bare query would enumerate it after
               // disposal.
               var result = (from manu in manufacturers
                             select new Manufacturer
                             {
                                 ID = manu.fdManufacturerID,
                                 Name = manu.fdManufacturerName,
                                 PrivilegeID = manu.fdPrivilegeID,
                                 Active = manu.fdActive,
                                 IDMCompanyID = manu.fdIDMCompanyID
                             }).ToList();
               return result;
            }
        }

        /// <summary>
        /// Native
        /// </summary>
        public static List<Entity.spManufacturerSelectByCustomerIDUserPrivilege_Result> FetchByCustomerID(int userID, int customerID)
        {
            // Unlike SelectAllByUserPrivileges, the procedure rows are returned as they are,
            // without mapping to Manufacturer.
            int? userIDParam = userID;
            int? customerIDParam = customerID;
            using (var context = new EntityDataModel.RALDERIAEntities())
            {
                return context.spManufacturerSelectByCustomerIDUserPrivilege(userIDParam, customerIDParam).ToList();
            }
        }

        /// <summary>
        /// The rows come back as the procedure's own result type rather than as Manufacturer
        /// objects, and ToList materializes them before the context is disposed.
        /// </summary>
        public static List<Melsabex.RALDERIA.EltaVik.Entity.dbo_spManufacturerSelectAll_Result> SelectAll(bool showAciveOnly)
        {
            using (var context = new RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities())
            {
                // The showAciveOnly argument is passed through to the procedure.
                return context.dbo_spManufacturerSelectAll(showAciveOnly).ToList();
            }
        }
    }
}

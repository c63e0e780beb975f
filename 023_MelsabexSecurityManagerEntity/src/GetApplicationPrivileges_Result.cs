/*
 * Describes one privilege within an application, with an optional parent and extra codes and flags
 * held as plain strings and booleans.
 */
using System;
using System.Data.Objects.DataClasses;

namespace Melsabex.SecurityManager.Entity
{
    public class GetApplicationPrivileges_Result
    {
        public int PrivilegeID { get; set; }
        /// <summary>
        /// Nullable, so a privilege may have no parent set.
        /// </summary>
        public Nullable<int> ParentID { get; set; }
        public string Name { get; set; }
        public string Description { get; set; }
        public Nullable<int> PrivilegeType { get; set; }
        public bool PrivilegeDefault { get; set; }
        public int ApplicationID { get; set; }
        /// <summary>
        /// Also nullable. SecurityRightCode is a separate string that is not derived from this ID.
        /// </summary>
        public Nullable<int> SecuritySysRightID { get; set; }
        public string SecurityRightCode { get; set; }
        public bool SecurityOldSystemOnly { get; set; }
        public string fdPrivilegeCode { get; set; }
        public System.DateTime CreateDate { get; set; }
    }
}

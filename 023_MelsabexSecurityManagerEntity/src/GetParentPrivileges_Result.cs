/*
 * Describes one privilege row, including its optional parent ID, application, security right
 * fields and codes, as plain settable properties without behaviour.
 */
using System;

namespace Melsabex.SecurityManager.Entity
{
    #region Generated Model Class

    /// <summary>
    /// Object representation for stored procedure GetParentPrivileges
    /// </summary>
    public class GetParentPrivileges_Result
    {

        #region Primitives

        public int PrivilegeID { get; set; }

        public Nullable<int> ParentID { get; set; }

        public string Name { get; set; }

        public string Description { get; set; }

        public Nullable<int> PrivilegeType { get; set; }

        public bool PrivilegeDefault { get; set; }

        public int ApplicationID { get; set; }

        /// <summary>
        /// Nullable here while SecurityRightCode is a reference type, so either may be absent
        /// independently; SecurityOldSystemOnly reads false when never set.
        /// </summary>
        public Nullable<int> SecuritySysRightID { get; set; }

        public string SecurityRightCode { get; set; }

        public bool SecurityOldSystemOnly { get; set; }

        public string fdPrivilegeCode { get; set; }

        public System.DateTime CreateDate { get; set; }

        #endregion

    }

    #endregion

}

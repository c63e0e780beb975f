/*
 * Describes one privilege's details with the same core fields as GetParentPrivileges_Result but
 * without the security right fields, as plain properties.
 */
using System;

namespace Melsabex.SecurityManager.Entity
{
    #region Generated Model Class

    /// <summary>
    /// Object representation for stored procedure GetPrivilegeDetails
    /// </summary>
    public class GetPrivilegeDetails_Result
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
        /// Not nullable, so an unset value is DateTime.MinValue rather than null.
        /// </summary>
        public System.DateTime CreateDate { get; set; }

        public string fdPrivilegeCode { get; set; }

        #endregion

    }

    #endregion
}

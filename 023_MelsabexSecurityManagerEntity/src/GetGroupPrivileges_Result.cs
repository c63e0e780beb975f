/*
 * Describes one privilege as seen for one group, together with its owning application's ID and
 * description, as plain settable properties.
 */
using System;

namespace Melsabex.SecurityManager.Entity
{
    #region Generated Model Class

    /// <summary>
    /// Object representation for stored procedure GetGroupPrivileges
    /// </summary>
    public class GetGroupPrivileges_Result
    {

        #region Primitives

        public int ApplicationID { get; set; }

        public string ApplicationDescription { get; set; }

        public int PrivilegeID { get; set; }

        public string PrivilegeName { get; set; }

        public string PrivilegeDescription { get; set; }

        /// <summary>
        /// Nullable unlike PrivilegeDefault, so a privilege may have no type, while an unset bool
        /// reads false.
        /// </summary>
        public Nullable<int> PrivilegeType { get; set; }

        public bool PrivilegeDefault { get; set; }

        public int GroupID { get; set; }

        #endregion

    }

    #endregion

}

using System;

namespace Melsabex.SecurityManager.Entity
{
    #region Generated Model Class

    /// <summary>
    /// Object representation for stored procedure GetGroupsUsersByPrivilege
    /// </summary>
    public class GetGroupsUsersByPrivilege_Result
    {

        #region Primitives

        /// <summary>
        /// Same shape as GetGroupsByPrivilegeID_Result, yet kept as its own type because each
        /// procedure maps to its own class.
        /// </summary>
        public int GroupID { get; set; }

        public string Name { get; set; }

        #endregion

    }

    #endregion

}

using System;

namespace Melsabex.SecurityManager.Entity
{
    #region Generated Model Class

    /// <summary>
    /// Object representation for stored procedure GetGroupsByPrivilegeID
    /// </summary>
    public class GetGroupsByPrivilegeID_Result
    {

        #region Primitives

        /// <summary>
        /// Rows hold only the group key and name, not the privilege that was searched for.
        /// </summary>
        public int GroupID { get; set; }

        public string Name { get; set; }

        #endregion
    }

    #endregion
}

/*
 * Carries one group-to-privilege pairing with a denial flag and an optional creation date, as
 * plain properties without behaviour.
 */
using System;

namespace Melsabex.SecurityManager.Entity
{
    #region Generated Model Class

    /// <summary>
    /// Object representation for stored procedure GetGroupPrivilegeXRef
    /// </summary>
    public class GetGroupPrivilegeXRef_Result
    {

        #region Primitives

        public int GroupID { get; set; }

        public int PrivilegeID { get; set; }

        /// <summary>
        /// Reads false when never set.
        /// </summary>
        public bool ExplicitDenial { get; set; }

        public Nullable<System.DateTime> fdCreateDate { get; set; }

        #endregion

    }

    #endregion

}

/*
 * Plain data holder describing a group, with settable auto-properties and no validation on
 * assignment.
 */
using System;
using System.Data.Objects.DataClasses;

namespace Melsabex.SecurityManager.Entity
{
    public class GetAllGroups_Result
    {
        public int GroupID { get; set; }
        public string Name { get; set; }
        public string Description { get; set; }
        /// <summary>
        /// Nullable, so a group may have no role ID; check HasValue before reading Value.
        /// </summary>
        public Nullable<int> SecuritySysRoleID { get; set; }
        public bool SecurityOldSystemOnly { get; set; }
        /// <summary>
        /// A missing owner is held as null, not zero.
        /// </summary>
        public Nullable<int> OwnerId { get; set; }
        public string GroupCode { get; set; }
        public System.DateTime CreateDate { get; set; }
    }
}

/*
 * Combines privilege, application and group fields in one flat object, so one instance links a
 * privilege to an application and a group.
 */
using System;
using System.Data.Objects.DataClasses;

namespace Melsabex.SecurityManager.Entity
{
    public class GetAppsAndPrivileges_Result
    {
        /// <summary>
        /// Every ID here is nullable, so any of them may be absent; check HasValue before use.
        /// </summary>
        public Nullable<int> fdPrivilegeID { get; set; }
        public string fdPrivilegeName { get; set; }
        public Nullable<int> fdPrivilegeType { get; set; }
        public Nullable<int> fdApplicationID { get; set; }
        public string fdApplicationDescription { get; set; }
        public string fdPrivilegeTypeDescription { get; set; }
        public Nullable<int> fdGroupID { get; set; }
        public string fdGroupName { get; set; }
    }
}

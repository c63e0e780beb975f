/*
 * Pairs a nullable role id with a role name, so a row may carry a name without any id.
 */
namespace Melsabex.SecurityManager.Entity
{
    using System;
    using System.Data.Objects;
    using System.Data.EntityClient;
    using System.Xml.Serialization;
    
    public class spSysRoleGetAll_Result
    {
        public Nullable<int> fdSysRoleID
        {
            get;
            set;
        }
        public string fdRoleName
        {
            get;
            set;
        }
    }
}

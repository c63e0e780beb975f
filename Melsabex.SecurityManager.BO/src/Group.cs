using System;
using System.Collections;
using System.Data;
using System.Linq;
using Melsabex.Data;
using Melsabex.SecurityManager.EntityDataModel;

namespace Melsabex.SecurityManager.BO
{
    /// <summary>
    /// A group of the Security Manager, found by its name.
    /// </summary>
    public class Group
    {
        public int GroupID { get; set; }

        /// <summary>
        /// Looks the group up by name; GroupID stays 0 when there is none.
        /// </summary>
        public Group(string name)
        {
            GroupID = FetchID(name);
        }

        /// <summary>
        /// Inserts the group, then reads its new GroupID by name.
        /// </summary>
        public void Insert(string groupName, string groupDescription)
        {
            Hashtable args = new Hashtable();
            args.Add("@Name", groupName);
            args.Add("@Description", groupDescription);
            SqlData.RunSql(Constants.SQLDATA_SECURITYMANAGER, "spGroupInsert", args, CommandType.StoredProcedure);
            GroupID = FetchID(groupName);
        }

        /// <summary>
        /// Grants the privilege to the group.
        /// </summary>
        public static void AddPrivilege(int groupID, int privilegeID)
        {
            Hashtable args = new Hashtable();
            args.Add("@GroupID", groupID);
            args.Add("@PrivilegeID", privilegeID);
            SqlData.RunSql(Constants.SQLDATA_SECURITYMANAGER, "spGroupPrivilegeXRefInsert", args, CommandType.StoredProcedure);
        }

        private static int FetchID(string name)
        {
            using (var securityManager = new SecurityManagerEntities())
            {
                return securityManager.spSelectGroupIDByName(name).FirstOrDefault() ?? 0;
            }
        }
    }
}

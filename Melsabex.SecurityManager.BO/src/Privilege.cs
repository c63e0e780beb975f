using System.Linq;
using Melsabex.SecurityManager.EntityDataModel;

namespace Melsabex.SecurityManager.BO
{
    /// <summary>
    /// A privilege of the Security Manager.
    /// </summary>
    public class Privilege
    {
        public int PrivilegeID { get; set; }

        /// <summary>
        /// Inserts the privilege through spPrivilegeInsert and keeps the new PrivilegeID (0 when none is returned).
        /// isEdit goes to the privilege's Default flag and reportPathName to its code; the Security
        /// Manager privilege has no customer or manufacturer, so those two are not stored.
        /// </summary>
        public void Insert(int customerID, int manufacturerID, int parentPrivilegeID, string privilegeName, string description, bool isEdit, string reportPathName)
        {
            using (var securityManager = new SecurityManagerEntities())
            {
                PrivilegeID = securityManager.spPrivilegeInsert(parentPrivilegeID, privilegeName, description, null, isEdit, null, reportPathName).FirstOrDefault() ?? 0;
            }
        }
    }
}

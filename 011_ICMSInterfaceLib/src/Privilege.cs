/*
 * Holds a privilege's ID, name and numeric type, plus an application ID and a group's ID and name.
 */
namespace ICMSInterfaceLib
{
    public class Privilege
    {
        public int PrivilegeID { get; set; }
        public string PrivilegeName { get; set; }
        public int PrivilegeType { get; set; }
        public int ApplicationID { get; set; }
        public int GroupID { get; set; }
        public string GroupName { get; set; }
    }
}

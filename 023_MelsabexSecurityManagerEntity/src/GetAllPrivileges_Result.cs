/*
 * Flattens a privilege together with its application's ID and description, so one object carries
 * both.
 */
using System;
using System.Data.Objects.DataClasses;

namespace Melsabex.SecurityManager.Entity
{
    public class GetAllPrivileges_Result
    {
        public int ApplicationID { get; set; }
        public string ApplicationDescription { get; set; }
        public int PrivilegeID { get; set; }
        public string PrivilegeName { get; set; }
        public string PrivilegeDescription { get; set; }
        /// <summary>
        /// Nullable, so a privilege may have no type. PrivilegeTypeDescription is a separate string
        /// that nothing here keeps in step with it.
        /// </summary>
        public Nullable<int> PrivilegeType { get; set; }
        public bool PrivilegeDefault { get; set; }
        public string PrivilegeTypeDescription { get; set; }
        public string PrivilegeCode { get; set; }
    }
}

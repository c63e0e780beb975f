/*
 * Plain data holder for one application's ID, description, URL, active flag, code and key value,
 * with no logic.
 */
using System.Data.Objects.DataClasses;

namespace Melsabex.SecurityManager.Entity
{
    public class GetAllApps_Result
    {
        public int ApplicationID { get; set; }
        public string Description { get; set; }
        public string URL { get; set; }
        public bool Active { get; set; }
        public string ApplicationCode { get; set; }
        public string keyVal { get; set; }
    }
}

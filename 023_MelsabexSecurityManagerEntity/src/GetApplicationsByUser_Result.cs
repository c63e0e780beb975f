/*
 * Carries per-application data shaped like GetAllApps_Result but with lower-case property names.
 */
using System.Data.Objects.DataClasses;

namespace Melsabex.SecurityManager.Entity
{
    public class GetApplicationsByUser_Result
    {
        public int applicationid { get; set; }
        public string description { get; set; }
        public string url { get; set; }
        public bool active { get; set; }
        public string applicationcode { get; set; }
        public string keyval { get; set; }
        /// <summary>
        /// MenuImg and applicationSummary are extra strings that GetAllApps_Result does not have.
        /// </summary>
        public string MenuImg { get; set; }
        public string applicationSummary { get; set; }
    }
}

/*
 * Holds one named setting and its string value for an application, identified by
 * ApplicationSettingID and ApplicationID.
 */
using System.Data.Objects.DataClasses;

namespace Melsabex.SecurityManager.Entity
{
    public class GetApplicationSettings_Result
    {
        public int ApplicationSettingID { get; set; }
        public int ApplicationID { get; set; }
        public string Description { get; set; }
        public string Name { get; set; }
        public string Value { get; set; }
        /// <summary>
        /// A separate string beside Value. Nothing here links or validates the two.
        /// </summary>
        public string ErrorMessage { get; set; }
    }
}

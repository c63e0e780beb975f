/*
 * Carries a name paired with an integer group ID, with no behaviour.
 */
using System.Data.Objects.DataClasses;

namespace Melsabex.SecurityManager.Entity
{
    public class GetAllApplicationGroups_Result
    {
        public string Name { get; set; }
        public int GroupID { get; set; }
    }
}

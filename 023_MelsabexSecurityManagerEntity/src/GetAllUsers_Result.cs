/*
 * Pairs an integer user ID with a name, with no behaviour.
 */
using System.Data.Objects.DataClasses;

namespace Melsabex.SecurityManager.Entity
{
    public class GetAllUsers_Result
    {
        public int UserId { get; set; }
        public string Name { get; set; }
    }
}

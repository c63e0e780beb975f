/*
 * Holds a non-nullable integer user id and a display name, both as plain settable properties.
 */
namespace Melsabex.SecurityManager.Entity
{
    using System.Data.Objects;
    using System.Data.EntityClient;
    using System.Xml.Serialization;
    
    public class spUserGetActiveUsers_Result
    {
        public int UserID
        {
            get;
            set;
        }
        public string Name
        {
            get;
            set;
        }
    }
}

/*
 * Holds a user's integer id, a name and an fdAnchor string as plain settable properties, with no
 * logic between them.
 */
namespace Melsabex.SecurityManager.Entity
{
    using System.Data.Objects;
    using System.Data.EntityClient;
    using System.Xml.Serialization;
    
    public class spUserGetAllListActive_Result
    {
        public int fdUserID
        {
            get;
            set;
        }
        public string fdUserName
        {
            get;
            set;
        }
        public string fdAnchor
        {
            get;
            set;
        }
    }
}

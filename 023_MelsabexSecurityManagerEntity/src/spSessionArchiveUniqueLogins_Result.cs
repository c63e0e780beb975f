/*
 * Pairs a nullable integer user number with a creation time stored as a string; neither value is
 * parsed or checked here.
 */
namespace Melsabex.SecurityManager.Entity
{
    using System;
    using System.Data.Objects;
    using System.Data.EntityClient;
    using System.Xml.Serialization;
    
    public class spSessionArchiveUniqueLogins_Result
    {
        public Nullable<int> userid
        {
            get;
            set;
        }
        public string SessionCreated
        {
            get;
            set;
        }
    }
}

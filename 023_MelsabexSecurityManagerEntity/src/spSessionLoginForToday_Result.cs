/*
 * Wraps a single nullable count, so a missing value stays null rather than becoming zero.
 */
namespace Melsabex.SecurityManager.Entity
{
    using System;
    using System.Data.Objects;
    using System.Data.EntityClient;
    using System.Xml.Serialization;
    
    public class spSessionLoginForToday_Result
    {
        public Nullable<int> NumberLoginsToday
        {
            get;
            set;
        }
    }
}

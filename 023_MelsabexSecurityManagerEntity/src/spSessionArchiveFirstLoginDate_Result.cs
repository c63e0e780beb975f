/*
 * Carries one string value as a plain settable property, with no parsing, validation or date
 * conversion.
 */
namespace Melsabex.SecurityManager.Entity
{
    using System.Data.Objects;
    using System.Data.EntityClient;
    using System.Xml.Serialization;
    
    public class spSessionArchiveFirstLoginDate_Result
    {
        public string FirstLoginDate
        {
            get;
            set;
        }
    }
}

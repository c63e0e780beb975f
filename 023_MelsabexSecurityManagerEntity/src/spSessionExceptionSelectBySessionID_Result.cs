/*
 * Holds an integer identifier and an exception text as plain settable properties; the identifier
 * is non-nullable and reads as zero when unset.
 */
namespace Melsabex.SecurityManager.Entity
{
    using System.Data.Objects;
    using System.Data.EntityClient;
    using System.Xml.Serialization;
    
    public class spSessionExceptionSelectBySessionID_Result
    {
        public int fdSessionExceptionID
        {
            get;
            set;
        }
        public string fdException
        {
            get;
            set;
        }
    }
}

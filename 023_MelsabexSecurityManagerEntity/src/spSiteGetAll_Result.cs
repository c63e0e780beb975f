/*
 * Holds one site record as plain settable properties: an integer id, a name, three phone numbers
 * kept as strings, and a flag.
 */
namespace Melsabex.SecurityManager.Entity
{
    using System.Data.Objects;
    using System.Data.EntityClient;
    using System.Xml.Serialization;
    
    public class spSiteGetAll_Result
    {
        public int fdSiteID
        {
            get;
            set;
        }
        public string fdSiteName
        {
            get;
            set;
        }
        public string fdOfficePhone
        {
            get;
            set;
        }
        public string fdFaxPhone
        {
            get;
            set;
        }
        public string fdModemPhone
        {
            get;
            set;
        }
        /// <summary>
        /// Non-nullable bool, so an unset value reads as false.
        /// </summary>
        public bool fdMultiMfg
        {
            get;
            set;
        }
    }
}

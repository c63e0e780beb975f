/*
 * Holds a site's name, office and fax phones and e-mail as four strings, with no identifier,
 * unlike spSiteGetAll_Result, which also carries fdSiteID.
 */
namespace Melsabex.SecurityManager.Entity
{
    using System.Data.Objects;
    using System.Data.EntityClient;
    using System.Xml.Serialization;
    
    public class spSiteGetByLogin_Result
    {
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
        public string fdEMail
        {
            get;
            set;
        }
    }
}

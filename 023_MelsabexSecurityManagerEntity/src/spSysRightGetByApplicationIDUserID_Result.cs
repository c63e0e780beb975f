/*
 * Pairs a right's code with its text as two strings; nothing in this type ties a row to an
 * application or a user.
 */
namespace Melsabex.SecurityManager.Entity
{
    using System.Data.Objects;
    using System.Data.EntityClient;
    using System.Xml.Serialization;
    
    public class spSysRightGetByApplicationIDUserID_Result
    {
        public string fdRightCode
        {
            get;
            set;
        }
        public string fdRight
        {
            get;
            set;
        }
    }
}

/*
 * Holds one state record linked to a country through fdCountryID, with a name, an abbreviation and
 * a creation timestamp.
 */
namespace Melsabex.SecurityManager.Entity
{
    using System;
    using System.Data.Objects;
    using System.Data.EntityClient;
    using System.Xml.Serialization;
    
    public class spStateFetch_Result
    {
        public int fdStateID
        {
            get;
            set;
        }
        public int fdCountryID
        {
            get;
            set;
        }
        public string fdStateName
        {
            get;
            set;
        }
        public string fdStateAbbrev
        {
            get;
            set;
        }
        /// <summary>
        /// Non-nullable DateTime, so if it is never set it holds DateTime.MinValue.
        /// </summary>
        public System.DateTime fdCreateDate
        {
            get;
            set;
        }
    }
}

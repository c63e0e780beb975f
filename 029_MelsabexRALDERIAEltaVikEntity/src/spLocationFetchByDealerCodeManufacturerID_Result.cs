/*
 * Plain data holder for one location's address, contact and code fields, with twenty-two members
 * and no logic or checks.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationFetchByDealerCodeManufacturerID_Result
    {
        public int fdLocationID { get; set; }
        public string fdLocationName { get; set; }
        public string fdDescription { get; set; }
        public string fdAddress { get; set; }
        public string fdAddress2 { get; set; }
        public string fdCity { get; set; }
        public string fdState { get; set; }
        public string fdZIP { get; set; }
        /// <summary>
        /// Both a country string and a nullable fdCountryID are carried; nothing keeps them in
        /// agreement.
        /// </summary>
        public string fdCountry { get; set; }
        public Nullable<int> fdCountryID { get; set; }
        /// <summary>
        /// Nullable decimals hold coordinates without binary rounding, and either one may be null
        /// independently of the other.
        /// </summary>
        public Nullable<decimal> fdLatitude { get; set; }
        public Nullable<decimal> fdLongitude { get; set; }
        public string fdContact { get; set; }
        public string fdPhone { get; set; }
        public string fdFax { get; set; }
        public System.DateTime fdCreateDate { get; set; }
        public Nullable<int> fdCapacity { get; set; }
        public string fdMelsabexLocationCode { get; set; }
        public string fdMelsabexLocationCodeShortcut { get; set; }
        public string fdMelsabexRampCode { get; set; }
        /// <summary>
        /// Plain bool, so an unset instance reads false rather than null.
        /// </summary>
        public bool fdMelsabexSite { get; set; }
        public string fdMelsabexSPLC { get; set; }
    }
}

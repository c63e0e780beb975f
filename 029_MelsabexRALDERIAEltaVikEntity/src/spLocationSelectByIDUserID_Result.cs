/*
 * Plain data holder with thirty-four members, identical in names, types and order to
 * spLocationSelectByLocationID_Result; spLocationSelectByLocationName_Result lacks only
 * fdRailLoadingLocation.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationSelectByIDUserID_Result
    {
        /// <summary>
        /// Plain int: a new instance reads 0 here, so absence cannot be told apart from a stored 0.
        /// </summary>
        public int fdLocationID { get; set; }
        public string fdLocationName { get; set; }
        public string fdDescription { get; set; }
        public Nullable<int> fdRegionID { get; set; }
        public string fdMelsabexLocationCode { get; set; }
        public string fdMelsabexSPLC { get; set; }
        public string fdMelsabexRampCode { get; set; }
        public string fdMelsabexLocationCodeShortcut { get; set; }
        public Nullable<int> fdPrivilegeID { get; set; }
        public string fdAddress { get; set; }
        public string fdAddress2 { get; set; }
        public string fdCity { get; set; }
        public string fdState { get; set; }
        public string fdZIP { get; set; }
        public string fdCountry { get; set; }
        public Nullable<int> fdCountryID { get; set; }
        public string fdPhone { get; set; }
        public string fdFax { get; set; }
        public string fdContact { get; set; }
        /// <summary>
        /// Plain bool that reads false on a new instance, as do fdActive, fdMelsabexSite and
        /// fdUsePrebay.
        /// </summary>
        public bool fdSendEDI { get; set; }
        public bool fdActive { get; set; }
        public Nullable<int> fdCapacity { get; set; }
        public Nullable<int> fdLocationTypeID { get; set; }
        public bool fdMelsabexSite { get; set; }
        public Nullable<int> fdIDMLocationID { get; set; }
        public Nullable<int> fdPDTDestinationApplicationID { get; set; }
        public System.DateTime fdCreateDate { get; set; }
        public Nullable<int> fdTimeZoneID { get; set; }
        public bool fdUsePrebay { get; set; }
        public Nullable<bool> fdExcludeArrivalInspectionVehicleLocationUpdate { get; set; }
        /// <summary>
        /// Nullable int, so an unset value stays null, distinct from 0.
        /// </summary>
        public Nullable<int> fdISOLocationID { get; set; }
        /// <summary>
        /// Declared longitude first, the reverse of
        /// spLocationFetchByDealerCodeManufacturerID_Result; both are nullable decimals that can be
        /// null independently.
        /// </summary>
        public Nullable<decimal> fdLongitude { get; set; }
        public Nullable<decimal> fdLatitude { get; set; }
        /// <summary>
        /// Three-state flag: code that tests == true treats null like false.
        /// </summary>
        public Nullable<bool> fdRailLoadingLocation { get; set; }
    }
}

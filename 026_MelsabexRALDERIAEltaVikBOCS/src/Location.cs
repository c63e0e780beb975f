using System;
using System.Collections.Generic;
using System.Transactions;
using Melsabex.Data;
using Melsabex.Common;
using Melsabex.Transactions;
using Melsabex.Library;
using Melsabex.SecurityManager.BO;
using Melsabex.RALDERIA.EltaVik.Common.DataValidation;
using Melsabex.RALDERIA.EltaVik.DA;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.Entity;
using System.Linq;
using System.ComponentModel.DataAnnotations;
using ValidationException = Melsabex.Library.ValidationException;


namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    /// <summary>
    /// Business Object to wrap Location
    /// </summary>
    public class Location : Log_LoggibleEntityBase, IDisposable
    {
        /// <summary>
        /// private initizlized ralderia context object
        /// </summary>
        private RALDERIAEntities _ralderia;
        /// <summary>
        /// Lazily created ralderia context object
        /// </summary>
        internal RALDERIAEntities Ralderia
        {
            get
            {
                // Created on first use and kept for the object's lifetime. Only Save uses it;
                // every other method opens and disposes its own context.
                if (_ralderia == null)
                {
                    this._ralderia = new RALDERIAEntities();
                }

                return _ralderia;
            }
        }

        /// <summary>
        /// Public Location ID
        /// </summary>
        [Required(ErrorMessage = "Location ID is required.")]
        public int LocationID { get; set; }
        /// <summary>
        /// Public Location Name
        /// </summary>
        [Required(ErrorMessage = "Location Name is required.")]
        public string LocationName { get; set; }
        /// <summary>
        /// Public Description
        /// </summary>
        public string Description { get; set; }
        /// <summary>
        /// Public RegionID
        /// </summary>
        public int? RegionID { get; set; }
        /// <summary>
        /// Public Location Code
        /// </summary>
        public string MelsabexLocationCode { get; set; }
        /// <summary>
        /// Public SPLC
        /// </summary>
        [Required(ErrorMessage = "SPLC is required.")]
        public string MelsabexSPLC { get; set; }
        /// <summary>
        /// Public Ramp Code
        /// </summary>
        public string MelsabexRampCode { get; set; }
        /// <summary>
        /// Public Location Code Shortcut
        /// </summary>
        public string MelsabexLocationCodeShortcut { get; set; }
        /// <summary>
        /// Public Privilege ID
        /// </summary>
        public int? PrivilegeID { get; set; }
        /// <summary>
        /// Public Addres
        /// </summary>
        public string Address { get; set; }
        /// <summary>
        /// Public Address2
        /// </summary>
        public string Address2 { get; set; }
        /// <summary>
        /// Public City
        /// </summary>
        public string City { get; set; }
        /// <summary>
        /// Public State
        /// </summary>
        public string State { get; set; }
        /// <summary>
        /// Public Zip
        /// </summary>
        public string Zip { get; set; }
        /// <summary>
        /// Public Country
        /// </summary>
        public string Country { get; set; }
        /// <summary>
        /// Public Country ID
        /// </summary>
        [Required(ErrorMessage = "Country ID is required.")]
        public int? CountryID { get; set; }
        /// <summary>
        /// Public Phone
        /// </summary>
        public string Phone { get; set; }
        /// <summary>
        /// Public Fax
        /// </summary>
        public string Fax { get; set; }
        /// <summary>
        /// Public Contact
        /// </summary>
        public string Contact { get; set; }
        /// <summary>
        /// Public SendEDI
        /// </summary>
        public bool SendEDI { get; set; }
        /// <summary>
        /// Public Active
        /// </summary>
        public bool Active { get; set; }
        /// <summary>
        /// Public Capacity
        /// </summary>
        public int? Capacity { get; set; }
        /// <summary>
        /// Public LocationTypeID
        /// </summary>
        public int? LocationTypeID { get; set; }
        /// <summary>
        /// Public MelsabexSite
        /// </summary>
        public bool MelsabexSite { get; set; }
        /// <summary>
        /// Public IDMLocationID
        /// </summary>
        public int? IDMLocationID { get; set; }
        /// <summary>
        /// Public RouteRegionID
        /// </summary>
        public int? RouteRegionID { get; set; }
        /// <summary>
        /// Public PDT Destination Application ID
        /// </summary>
        public int? PDTDestinationApplicationID { get; set; }
        /// <summary>
        /// Public Create Date
        /// </summary>
        public DateTime CreateDate { get; set; }
        /// <summary>
        /// Public TimeZoneID
        /// </summary>
        public int? TimeZoneID { get; set; }
        /// <summary>
        /// Public UsePrebay
        /// </summary>
        public bool UsePrebay { get; set; }
        /// <summary>
        /// Public ExcludeArrivalInspectionVehicleLocationUpdate
        /// </summary>
        public bool? ExcludeArrivalInspectionVehicleLocationUpdate { get; set; }
        /// <summary>
        /// Public ISOLocationID
        /// </summary>
        public int? ISOLocationID { get; set; }
        /// <summary>
        /// Public Longitude
        /// </summary>
        public decimal? Longitude { get; set; }
        /// <summary>
        /// Public Latitude
        /// </summary>
        public decimal? Latitude { get; set; }
        /// <summary>
        /// Public RailLoadingLocation
        /// </summary>
        public bool? RailLoadingLocation { get; set; }

        /// <summary>
        /// Type of the logged entity
        /// </summary>
        protected override Type ChildType
        {
            get
            {
                // GetType returns the runtime type, so a subclass reports itself rather than
                // Location.
                return GetType();
            }
        }

        /// <summary>
        /// Instance of the logged entity
        /// </summary>
        protected override object CurrentChildObjectInstance
        {
            get
            {
                return this;
            }
        }


        /// <summary>
        /// Empty BO Constructor
        /// </summary>
        public Location()
            : base("LOCATION")
        {
        }

        /// <summary>
        /// Create by Location Name
        /// </summary>
        public Location(string locationName)
            : this()
        {
            // Set before the query, so the name is kept even when no row matches.
            this.LocationName = locationName;
            using (var ralderia = new RALDERIAEntities())
            {
                var location = ralderia.spLocationSelectByLocationName(LocationName).FirstOrDefault();
                if (location != null)
                {
                    this.LocationID = location.fdLocationID;
                    this.LocationName = location.fdLocationName;
                    this.Description = location.fdDescription;
                    this.RegionID = location.fdRegionID;
                    this.MelsabexLocationCode = location.fdMelsabexLocationCode;
                    this.MelsabexSPLC = location.fdMelsabexSPLC;
                    this.MelsabexRampCode = location.fdMelsabexRampCode;
                    this.MelsabexLocationCodeShortcut = location.fdMelsabexLocationCodeShortcut;
                    this.PrivilegeID = location.fdPrivilegeID;
                    this.Address = location.fdAddress;
                    this.Address2 = location.fdAddress2;
                    this.City = location.fdCity;
                    this.State = location.fdState;
                    this.Zip = location.fdZIP;
                    this.Country = location.fdCountry;
                    this.CountryID = location.fdCountryID;
                    this.Phone = location.fdPhone;
                    this.Fax = location.fdFax;
                    this.Contact = location.fdContact;
                    this.SendEDI = location.fdSendEDI;
                    this.Active = location.fdActive;
                    this.Capacity = location.fdCapacity;
                    this.LocationTypeID = location.fdLocationTypeID;
                    this.MelsabexSite = location.fdMelsabexSite;
                    this.IDMLocationID = location.fdIDMLocationID;
                    this.PDTDestinationApplicationID = location.fdPDTDestinationApplicationID;
                    this.CreateDate = location.fdCreateDate;
                    this.TimeZoneID = location.fdTimeZoneID;
                    this.UsePrebay = location.fdUsePrebay;
                    this.ExcludeArrivalInspectionVehicleLocationUpdate = location.fdExcludeArrivalInspectionVehicleLocationUpdate;
                    this.ISOLocationID = location.fdISOLocationID;
                    this.Longitude = location.fdLongitude;
                    this.Latitude = location.fdLatitude;
                    // In this constructor, initial values are recorded only when a row is found.
                    // In the other constructors it runs regardless.
                    this.SetInitialFieldValues();
                }
            }
        }

        /// <summary>
        /// Constructor used by web forms for Location Maintenance
        /// </summary>
        /// <param name="locationId">LocationID of Location</param>
        /// <param name="userId">UserID of Location</param>
        /// <param name="showInactive">Show Inactive checkbox</param>
        public Location(int locationId, int userId, bool showInactive)
            : this()
        {
            using (var ralderia = new RALDERIAEntities())
            {
                // No row, whether missing, hidden from this user or inactive with showInactive
                // false, leaves every property at its default and LocationID 0.
                var location = ralderia.spLocationSelectByIDUserID(locationId, userId, showInactive).FirstOrDefault();
                if (location != null)
                {
                    this.LocationID = location.fdLocationID;
                    this.LocationName = location.fdLocationName;
                    this.Description = location.fdDescription;
                    this.RegionID = location.fdRegionID;
                    this.MelsabexLocationCode = location.fdMelsabexLocationCode;
                    this.MelsabexSPLC = location.fdMelsabexSPLC;
                    this.MelsabexRampCode = location.fdMelsabexRampCode;
                    this.MelsabexLocationCodeShortcut = location.fdMelsabexLocationCodeShortcut;
                    this.PrivilegeID = location.fdPrivilegeID;
                    this.Address = location.fdAddress;
                    this.Address2 = location.fdAddress2;
                    this.City = location.fdCity;
                    this.State = location.fdState;
                    this.Zip = location.fdZIP;
                    this.Country = location.fdCountry;
                    this.CountryID = location.fdCountryID;
                    this.Phone = location.fdPhone;
                    this.Fax = location.fdFax;
                    this.Contact = location.fdContact;
                    this.SendEDI = location.fdSendEDI;
                    this.Active = location.fdActive;
                    this.Capacity = location.fdCapacity;
                    this.LocationTypeID = location.fdLocationTypeID;
                    this.MelsabexSite = location.fdMelsabexSite;
                    this.IDMLocationID = location.fdIDMLocationID;
                    this.PDTDestinationApplicationID = location.fdPDTDestinationApplicationID;
                    this.CreateDate = location.fdCreateDate;
                    this.TimeZoneID = location.fdTimeZoneID;
                    this.UsePrebay = location.fdUsePrebay;
                    this.ExcludeArrivalInspectionVehicleLocationUpdate = location.fdExcludeArrivalInspectionVehicleLocationUpdate;
                    this.ISOLocationID = location.fdISOLocationID;
                    this.Longitude = location.fdLongitude;
                    this.Latitude = location.fdLatitude;
                    this.RailLoadingLocation = location.fdRailLoadingLocation;
                }

            }
            // Runs whether or not a row was found. An unloaded object records its defaults as the
            // initial values.
            this.SetInitialFieldValues();
        }

        /// <summary>
        /// Constructor by locationid
        /// </summary>
        /// <param name="locationId">int locationId</param>
        public Location(int locationId)
            : this()
        {
            using (var ralderia = new RALDERIAEntities())
            {
                var location = ralderia.spLocationSelectByLocationID(locationId).FirstOrDefault();
                if (location != null)
                {
                    this.LocationID = location.fdLocationID;
                    this.LocationName = location.fdLocationName;
                    this.Description = location.fdDescription;
                    this.RegionID = location.fdRegionID;
                    this.MelsabexLocationCode = location.fdMelsabexLocationCode;
                    this.MelsabexSPLC = location.fdMelsabexSPLC;
                    this.MelsabexRampCode = location.fdMelsabexRampCode;
                    this.MelsabexLocationCodeShortcut = location.fdMelsabexLocationCodeShortcut;
                    this.PrivilegeID = location.fdPrivilegeID;
                    this.Address = location.fdAddress;
                    this.Address2 = location.fdAddress2;
                    this.City = location.fdCity;
                    this.State = location.fdState;
                    this.Zip = location.fdZIP;
                    this.Country = location.fdCountry;
                    this.CountryID = location.fdCountryID;
                    this.Phone = location.fdPhone;
                    this.Fax = location.fdFax;
                    this.Contact = location.fdContact;
                    this.SendEDI = location.fdSendEDI;
                    this.Active = location.fdActive;
                    this.Capacity = location.fdCapacity;
                    this.LocationTypeID = location.fdLocationTypeID;
                    this.MelsabexSite = location.fdMelsabexSite;
                    this.IDMLocationID = location.fdIDMLocationID;
                    this.PDTDestinationApplicationID = location.fdPDTDestinationApplicationID;
                    this.CreateDate = location.fdCreateDate;
                    this.TimeZoneID = location.fdTimeZoneID;
                    this.UsePrebay = location.fdUsePrebay;
                    this.ExcludeArrivalInspectionVehicleLocationUpdate = location.fdExcludeArrivalInspectionVehicleLocationUpdate;
                    this.ISOLocationID = location.fdISOLocationID;
                    this.Longitude = location.fdLongitude;
                    this.Latitude = location.fdLatitude;
                    this.RailLoadingLocation = location.fdRailLoadingLocation;
                }
            }
            // Runs after all fields are assigned, so the recorded initial values are the loaded
            // ones. It also runs when nothing was found.
            this.SetInitialFieldValues();
        }

        /// <summary>
        /// Selects the location mapped to the given IDM location ID.
        /// </summary>
        /// <param name="IDMLocationID"></param>
        /// <returns></returns>
        public static Location SelectByIDMLocationID(int IDMLocationID)
        {
            using (var ralderia = new RALDERIAEntities())
            {
                List<spLocationSelectByIDMLocationID_Result> locations = ralderia.spLocationSelectByIDMLocationID(IDMLocationID).ToList();
                //Duplicated IDMLocationID from different manufacturer, should not happen
                if (locations.Count > 1)
                {
                    // More than one match is an error. Zero matches return an empty Location with
                    // LocationID 0 rather than null.
                    throw new Exception("IDM LocationID " + IDMLocationID + " maps to more than one RALDERIA Location, please contact support.");
                }
                else
                {
                    if (locations != null && locations.Count > 0)
                    {
                        // Reloads through the ID constructor, a second query, so the returned
                        // object also has its initial field values recorded.
                        return new Location(locations[0].fdLocationID);
                    }
                    else
                    {
                        return new Location();
                    }
                }
            }
        }

        /// <summary>
        /// get origin route locations for a customer and user
        /// </summary>
        /// <param name="customerID"></param>
        /// <param name="userID"></param>
        /// <returns></returns>
        public static List<spRouteLocationFetchOriginCodesByCustomerIDUserID_Result> FetchOriginRouteLocationsByUserID(int customerID, int userID)
        {
            using (var ralderia = new RALDERIAEntities())
            {
                return ralderia.spRouteLocationFetchOriginCodesByCustomerIDUserID(customerID, userID).ToList();
            }
        }

        /// <summary>
        /// get destination route locations for an origin code
        /// </summary>
        /// <param name="originCode"></param>
        /// <param name="userID"></param>
        /// <param name="customerID"></param>
        /// <returns></returns>
        public static List<spRouteLocationFetchDestinationCodesByCustomerIDUserIDOriginRouteCode_Result> FetchDestinationRouteLocations(string originCode, int userID, int customerID)
        {
            using (var ralderia = new RALDERIAEntities())
            {
                // The procedure's argument order (customer, user, origin code) differs from this
                // method's parameter order (origin code, user, customer).
                return ralderia.spRouteLocationFetchDestinationCodesByCustomerIDUserIDOriginRouteCode(customerID, userID, originCode).ToList();
                
            }
        }
        /// <summary>
        /// Create by dealer code and manufacturer
        /// </summary>
        /// <param name="dealerCode"></param>
        /// <param name="manufacturerID"></param>
        public Location(string dealerCode, int manufacturerID)
            : base("LOCATION")
        {
            // Only name, address, contact, code and date fields are copied below. Active, SendEDI,
            // RegionID, PrivilegeID and the other flags keep their defaults.
            var location = new spLocationFetchByDealerCodeManufacturerID_Result();

            // FirstOrDefault materializes the row, so its fields can be read after the context is
            // disposed.
            using (var ralderia = new RALDERIAEntities())
            {
                location = ralderia.spLocationFetchByDealerCodeManufacturerID(dealerCode, manufacturerID).FirstOrDefault();
            }

            // A missing dealer leaves LocationID 0, and the defaults are still recorded as initial
            // values below.
            if (location != null)
            {
                this.LocationID = location.fdLocationID;
                this.LocationName = location.fdLocationName;
                this.Description = location.fdDescription;
                this.Address  = location.fdAddress;
                this.Address2 = location.fdAddress2;
                this.City = location.fdCity;
                this.State = location.fdState;
                this.Zip = location.fdZIP;
                this.Country = location.fdCountry;
                this.CountryID = location.fdCountryID;
                this.Latitude = location.fdLatitude;
                this.Longitude = location.fdLongitude;
                this.Contact = location.fdContact;
                this.Phone = location.fdPhone;
                this.Fax = location.fdFax;
                this.CreateDate = location.fdCreateDate;
                this.Capacity = location.fdCapacity;
                this.MelsabexLocationCode = location.fdMelsabexLocationCode;
                this.MelsabexLocationCodeShortcut = location.fdMelsabexLocationCodeShortcut;
                this.MelsabexRampCode = location.fdMelsabexRampCode;
                this.MelsabexSite = location.fdMelsabexSite;
                this.MelsabexSPLC = location.fdMelsabexSPLC;

            }
            this.SetInitialFieldValues();
        }

        /// <summary>
        /// Helper method for populating combos.
        /// </summary>
        /// <param name="userId">UserID for User </param>
        /// <param name="customerIDList">List of CustomerID strings</param>
        /// <returns>List of spLocationSelectByUserIDCustomerIDs_Result</returns>
        public static List<spLocationSelectByUserIDCustomerIDs_Result> FetchByUserIDCustomerIDs(int userId, string customerIDList)
        {
            using (var ralderia = new RALDERIAEntities())
            {
                return ralderia.spLocationSelectByUserIDCustomerIDs(userId, customerIDList, true).ToList();
            }
        }
        /// <summary>
        ///  Selects all the location
        /// </summary>
        /// <param name="userId"></param>
        /// <param name="customerIDList"></param>
        /// <param name="locationTypeID"></param>
        /// <returns></returns>
        public static List<spLocationSelectByUserIDCustomerIDs_Result> FetchByUserIDCustomerIDs(int userId, string customerIDList,
            int locationTypeID)
        {
            using (var ralderia = new RALDERIAEntities())
            {
                List<spLocationSelectByUserIDCustomerIDs_Result> result = ralderia.spLocationSelectByUserIDCustomerIDs(userId, customerIDList, true).ToList();

                // 0 means no type filter. Any other value filters in memory after the procedure
                // has returned every location for the user and customers.
                return (locationTypeID == 0) ? result : result.Where(f => f.fdLocationTypeID == locationTypeID).ToList();
            }
        }
        /// <summary>
        /// Finder results for the user's customers.
        /// </summary>
        /// <param name="userId"></param>
        /// <param name="customerIDList"></param>
        /// <param name="showActiveOnly"></param>
        /// <param name="showDealers"></param>
        /// <returns></returns>
        public static List<spLocationFinderResultsByUserIDCustomerIDs_Result> FinderResultsByUserIDCustomerIDs(int userId, string customerIDList, bool showActiveOnly, bool showDealers)
        {
            using (var ralderia = new RALDERIAEntities())
            {
                var delim = "";

                // The delimiter follows the list's contents. "1,2,3" gives ",", "1;2" gives ";",
                // and a null list or a single ID gives ";".
                if (customerIDList != null && customerIDList.Contains(','))
                {
                    delim = ",";
                }
                else
                {
                    delim = ";";
                }

                return ralderia.spLocationFinderResultsByUserIDCustomerIDs(userId, customerIDList, showActiveOnly, showDealers, delim).ToList();
            }
        }


        /// <summary>
        /// The point of this data is to provide infomation on whats supposed to be the nest destination location based on the current location ID.
        /// </summary>
        /// <param name="locationID">Current Location ID</param>
        /// <returns>List of Locations</returns>
        public static List<spNextDestinationLocationSelectByLocationID_Result> NextDestinationLocationSelectByLocationID(int locationID)
        {
            using (var ralderia = new RALDERIAEntities())
            {
                return ralderia.spNextDestinationLocationSelectByLocationID(locationID).ToList();
            }
        }

        /// <summary>
        /// Helper method for populating combos.
        /// </summary>
        /// <param name="locationId">LocationID for Location.</param>
        /// <returns>List of spLocationLookupComboItemByValue_Result</returns>
        public static List<spLocationLookupComboItemByValue_Result> LookupComboItemByValue(int locationId)
        {
            using (var ralderia = new RALDERIAEntities())
            {
                return ralderia.spLocationLookupComboItemByValue(locationId).ToList();
            }
        }

        /// <summary>
        /// Helper method for populating combos.
        /// </summary>
        /// <param name="userId">UserID for User</param>
        /// <param name="showDealers">Whether to fetch Dealers</param>
        /// <param name="showInactive">Whether to fetch Inactives.</param>
        /// <param name="filter">Filter to search '%filter%' and comboitem matches.</param>
        /// <param name="startIndex">startIndex of results</param>
        /// <param name="endIndex">endIndex of results</param>
        /// <returns>List of spLocationLookupComboItemsByFilter_Result</returns>
        /// 
        public static  List<spLocationLookupComboItemsByFilter_Result> LookupComboItemsByFilter(int userId, bool showDealers, bool showInactive, string filter, int startIndex, int endIndex )
        {
            using (var ralderia = new RALDERIAEntities())
            {
                return ralderia.spLocationLookupComboItemsByFilter(userId, showDealers, showInactive, filter, startIndex, endIndex).ToList();
            }
        }


        /// <summary>
        /// Helper method for populating combos.
        /// </summary>
        /// <param name="userId">UserID for User</param>
        /// <param name="showDealers">Whether to fetch Dealers</param>
        /// <param name="showInactive">Whether to fetch Inactives.</param>
        /// <returns>List of spLocationLookupComboSelectAll_Result</returns>
        public static List<spLocationLookupComboSelectAll_Result> LookupComboValuesSelectAll(int userId, bool showDealers, bool showInactive)
        {
            using (var ralderia = new RALDERIAEntities())
            {
                return ralderia.spLocationLookupComboSelectAll(userId, showDealers, showInactive).ToList();
            }
        }

        /// <summary>
        /// Helper method for populating combos.
        /// </summary>
        /// <param name="userId">UserID for User</param>
        /// <param name="showDealers">Whether to fetch Dealers</param>
        /// <param name="showInactive">Whether to fetch Inactives.</param>
        /// <returns>List of Location BOs</returns>
        public static List<Location> SelectAll(int userId, bool showDealers, bool showInactive)
        {
            using (var ralderia = new RALDERIAEntities())
            {
                var results = ralderia.spLocationSelectAll(userId, showDealers, showInactive).ToList();

                // These objects are built with initializers, so SetInitialFieldValues is not
                // called for them either. RailLoadingLocation is not mapped here and stays null.
                var locations =
                from result in results
                select new Location()
                {
                    LocationID = result.fdLocationID,
                    LocationName = result.fdLocationName,
                    Description = result.fdDescription,
                    RegionID = result.fdRegionID,
                    MelsabexLocationCode = result.fdMelsabexLocationCode,
                    MelsabexSPLC = result.fdMelsabexSPLC,
                    MelsabexRampCode = result.fdMelsabexRampCode,
                    MelsabexLocationCodeShortcut = result.fdMelsabexLocationCodeShortcut,
                    PrivilegeID = result.fdPrivilegeID,
                    Address = result.fdAddress,
                    Address2 = result.fdAddress2,
                    City = result.fdCity,
                    State = result.fdState,
                    Zip = result.fdZIP,
                    Country = result.fdCountry,
                    CountryID = result.fdCountryID,
                    Phone = result.fdPhone,
                    Fax = result.fdFax,
                    Contact = result.fdContact,
                    SendEDI = result.fdSendEDI,
                    Active = result.fdActive,
                    Capacity = result.fdCapacity,
                    LocationTypeID = result.fdLocationTypeID,
                    MelsabexSite = result.fdMelsabexSite,
                    IDMLocationID = result.fdIDMLocationID,
                    PDTDestinationApplicationID = result.fdPDTDestinationApplicationID,
                    CreateDate = result.fdCreateDate,
                    TimeZoneID = result.fdTimeZoneID,
                    UsePrebay = result.fdUsePrebay,
                    ExcludeArrivalInspectionVehicleLocationUpdate = result.fdExcludeArrivalInspectionVehicleLocationUpdate
                };
                // The query runs over the in-memory list; ToList evaluates it before returning.
                return locations.ToList();
            }
        }
        /// <summary>
        /// Fetch raw SP results for SelectAll.
        /// </summary>
        /// <param name="userId">User's UserID</param>
        /// <param name="showDealers">Whether to show Dealers</param>
        /// <param name="showInactive">Whether to show Inactive Locations</param>
        /// <returns>List of spLocationSelectAll_Result</returns>
        public static List<spLocationSelectAll_Result> SelectAllRaw(int userId, bool showDealers, bool showInactive)
        {
            using (var ralderia = new RALDERIAEntities())
            {
                List<spLocationSelectAll_Result> results = ralderia.spLocationSelectAll(userId, showDealers, showInactive).ToList();
                return results;
            }
        }
        /// <summary>
        /// Selects the location by its location code.
        /// </summary>
        /// <param name="locationCode"></param>
        /// <returns></returns>
        public static Location SelectByLocationCode(string locationCode)
        {
            using (var ralderia = new RALDERIAEntities())
            {
                var location = ralderia.spLocationSelectByLocationCode(locationCode).FirstOrDefault();
                if (location != null)
                {
                    return new Location(location.fdLocationID);
                }
            }

            // Not found gives an empty Location with LocationID 0, not null. Callers test
            // LocationID rather than null.
            return new Location();
        }

        /// <summary>
        /// Gets the Location by ID
        /// </summary>
        /// <param name="locationId">LocationID</param>
        /// <param name="userId">UserID of user.</param>
        /// <param name="showInactive">Whether to show Inactive locations.</param>
        /// <returns>Melsabex.RALDERIA.EltaVik.BO.Location</returns>
        public static Location SelectByID(int locationId, int userId, bool showInactive)
        {
            Location location = null;

            using (var ralderia = new RALDERIAEntities())
            {
                var results = ralderia.spLocationSelectByIDUserID(locationId, userId, showInactive).FirstOrDefault();

                if (results != null)
                {
                    // Built with an object initializer, so SetInitialFieldValues is not called for
                    // this object, unlike the ID constructors.
                    location = new Location()
                        {
                        LocationID = results.fdLocationID,
                        LocationName = results.fdLocationName,
                        Description = results.fdDescription,
                        RegionID = results.fdRegionID,
                        MelsabexLocationCode = results.fdMelsabexLocationCode,
                        MelsabexSPLC = results.fdMelsabexSPLC,
                        MelsabexRampCode = results.fdMelsabexRampCode,
                        MelsabexLocationCodeShortcut = results.fdMelsabexLocationCodeShortcut,
                        PrivilegeID = results.fdPrivilegeID,
                        Address = results.fdAddress,
                        Address2 = results.fdAddress2,
                        City = results.fdCity,
                        State = results.fdState,
                        Zip = results.fdZIP,
                        Country = results.fdCountry,
                        CountryID = results.fdCountryID,
                        Phone = results.fdPhone,
                        Fax = results.fdFax,
                        Contact = results.fdContact,
                        SendEDI = results.fdSendEDI,
                        Active = results.fdActive,
                        Capacity = results.fdCapacity,
                        LocationTypeID = results.fdLocationTypeID,
                        MelsabexSite = results.fdMelsabexSite,
                        IDMLocationID = results.fdIDMLocationID,
                        PDTDestinationApplicationID = results.fdPDTDestinationApplicationID,
                        CreateDate = results.fdCreateDate,
                        TimeZoneID = results.fdTimeZoneID,
                        UsePrebay = results.fdUsePrebay,
                        ExcludeArrivalInspectionVehicleLocationUpdate = results.fdExcludeArrivalInspectionVehicleLocationUpdate,
                        RailLoadingLocation = results.fdRailLoadingLocation
                        };
                }
            }

            // Unlike SelectByLocationCode and SelectByIDMLocationID, this returns null when no row
            // is visible for the user.
            return location;
        }

        /// <summary>
        /// Search helper method for finder widgets.
        /// </summary>
        /// <param name="locationName">Location Name</param>
        /// <param name="userID">UserID from user.</param>
        /// <param name="customerIDs">List of CustomerIDs Comma Delims</param>
        /// <param name="showInactive">whether to show Inactive locations</param>
        /// <returns>List of spLocationSearchByCustomerIDList_Result</returns>
        public static List<spLocationSearchByCustomerIDList_Result> Search(string locationName, int userID, string customerIDs, bool showInactive)
        {
            // This overload always includes dealers.
            return Search(locationName, userID, customerIDs, showInactive, true);
        }

        /// <summary>
        /// Search helper method for finder widgets.
        /// </summary>
        /// <param name="userID">UserID from user.</param>
        /// <param name="manufacturerID">manufacturerID</param>
        /// <returns>List of spLocationSearchbyManufacturer_Result</returns>
        public static List<spLocationSearchbyManufacturer_Result> SearchByManufacturer(int userID, int manufacturerID)
        {
            using (var ralderia = new RALDERIAEntities())
            {   
                // to perform a location search only by manufacturerID, 
                return ralderia.spLocationSearchbyManufacturer("", -1, true, false, userID, manufacturerID).ToList();
            }
        }
        /// <summary>
        /// Search helper method for finder widgets.
        /// </summary>
        /// <param name="locationName">Location Name</param>
        /// <param name="userID">UserID from user.</param>
        /// <param name="customerIDs">List of CustomerIDs Comma Delims</param>
        /// <param name="showInactive">whether to show Inactive locations</param>
        /// <param name="showDealers">whether to show dealers</param>
        /// <returns>List of spLocationSearchByCustomerIDList_Result</returns>
        public static List<spLocationSearchByCustomerIDList_Result> Search(string locationName, int userID, string customerIDs, bool showInactive, bool showDealers)
        {
            // Always true. It fills the procedure's third argument and does not come from a
            // parameter.
            var like = true;

            using (var ralderia = new RALDERIAEntities())
            {
                // Both the 500 and the fixed true flags are passed unchanged on every call. Only
                // locationName, userID, customerIDs and showDealers come from the caller.
                return ralderia.spLocationSearchByCustomerIDList(locationName, 500, like, true, userID, customerIDs, showDealers).ToList();
            }
        }
        /// <summary>
        /// Gets the location history for the specified locationID
        /// </summary>
        /// <param name="locationID"></param>
        /// <returns></returns>
        public static List<spEntityEventsFetchAllByEntityTypeCodeEntityID_Result> LocationHistory(int locationID)
        {
            using (var ralderia = new RALDERIAEntities())
            {
                // Uses the same entity code passed to the base constructor, so this reads the
                // events this class logs.
                return ralderia.log_spEntityEventsFetchAllByEntityTypeCodeEntityID("LOCATION", locationID).ToList();
            }
        }
        /// <summary>
        /// Gets the entity event fields for the specified entity event ID.
        /// </summary>
        /// <param name="entityEventID"></param>
        /// <returns></returns>
        public static List<spEntityEventFieldsFetchByEntityEventID_Result> LocationHistoryEventFields(int entityEventID)
        {
            using (var ralderia = new RALDERIAEntities())
            {
                return ralderia.log_spEntityEventFieldsFetchByEntityEventID(entityEventID).ToList();
            }
        }
        /// <summary>
        /// Method used to save BO information
        /// </summary>
        /// <returns>int result of procedure</returns>
        public int Save()
        {
            // ValidateUpdate throws ValidationException for LocationID 0 or bad field lengths
            // before the procedure runs.
            ValidateUpdate();
            // Uses the instance's lazily created context, which lives until Dispose, unlike the
            // short-lived contexts elsewhere. The procedure's first value is returned through
            // .Value, so a null result throws InvalidOperationException. Update treats 0 as
            // failure.
            return Ralderia.spLocationUpdate(
                this.LocationName,
                this.Description,
                this.RegionID,
                this.Capacity,
                this.MelsabexRampCode,
                this.MelsabexSPLC,
                this.MelsabexLocationCodeShortcut,
                this.MelsabexLocationCode,
                this.Address,
                this.City,
                this.State,
                this.Zip,
                this.Country,
                this.LocationTypeID,
                this.Active,
                this.SendEDI,
                this.LocationID,
                this.MelsabexSite,
                this.Phone,
                this.Fax,
                this.Contact,
                this.PDTDestinationApplicationID,
                this.TimeZoneID,
                this.Address2,
                this.UsePrebay,
                this.CountryID,
                this.ExcludeArrivalInspectionVehicleLocationUpdate,
                this.Longitude,
                this.Latitude,
                this.PrivilegeID,
                this.IDMLocationID,
                this.RailLoadingLocation
                ).FirstOrDefault().Value;


        }
        /// <summary>
        /// Static Update -- new behavior returns no tuple
        /// </summary>
        /// <param name="location">Location BO reference</param>
        [Obsolete("This Update(Location location) method is now deprecated due to audit logging, please use the other Update(Location location, Log_EventSource src) method instead.")]
        public static void Update(Location location)
        {
            int result = 0;

            result = location.Save();

            // A result of 0 is taken as no row updated and becomes an exception.
            if (result == 0)
            {
                throw new Exception("Location update failed.");
            }

        }

        /// <summary>
        /// Updates the location and logs the event into the log tables.
        /// </summary>
        /// <param name="location"></param>
        /// <param name="src"></param>
        public void Update(Location location, Log_EventSource src)
        {
            var action = "UPDATE";

            // Complete is reached only after both the update and the log entry succeed. An
            // exception from either skips it.
            using (var tx = new TxScope(TransactionScopeOption.Required))
            {
                int result = 0;

                result = location.Save();

                if (result == 0)
                {
                    throw new Exception("Location update failed.");
                }

                // The event goes through this instance's logging but is keyed by the passed
                // location's ID, so the two objects may differ.
                this.LogEvent(action, location.LocationID.To<int>(), src);

                tx.Complete();
            }
        }
        /// <summary>
        /// Deletes the location and logs the event into the log tables.
        /// </summary>
        /// <param name="locationID"></param>
        /// <param name="src"></param>
        public void Delete(int locationID, Log_EventSource src)
        {
            string action = "DELETE";
            using (var tx = new TxScope(TransactionScopeOption.Required))
            {
                using (var ralderia = new RALDERIAEntities())
                {
                    // The procedure's result is not inspected. Only an exception stops the DELETE
                    // event from being logged.
                    ralderia.spLocationDelete(locationID).FirstOrDefault();
                }
                // Logged after the delete and inside the same scope, before Complete.
                this.LogEvent(action, locationID.To<int>(), src);
                tx.Complete();
            }
        }

        /// <summary>
        /// Selects the LocationID by IDM rail EDI code and manufacturer code.
        /// </summary>
        /// <param name="railEDICode"></param>
        /// <param name="manufacturerCode"></param>
        /// <returns></returns>
        public static int SelectLocationIDByIDMRailEDICode(string railEDICode, string manufacturerCode)
        {
            using (var ralderia = new RALDERIAEntities())
            {
                int? location = ralderia.spLocationSelectByIDMLocationRailEDICode(railEDICode, manufacturerCode).FirstOrDefault();
                // FirstOrDefault gives null when no row matches, and that returns 0, the
                // LocationID SelectByIDMLocationID also gives when nothing matches.
                return location ?? 0;
            }
        }

        /// <summary>
        /// Selects by locationid and the user's privileges.
        /// </summary>
        /// <param name="locationID">LocationID</param>
        /// <param name="showInactive">wether to show inactive or not</param>
        /// <param name="userID">UserID</param>
        /// <returns>List of spLocationSelectByUserPrivilege_Result</returns>
        public static List<spLocationSelectByUserPrivilege_Result> SelectByUserPrivilege(int? locationID, bool showInactive, int userID)
        {
            using (var ralderia = new RALDERIAEntities())
            {
                return ralderia.spLocationSelectByUserPrivilege(locationID, showInactive, userID).ToList();
            }
        }

        /// <summary>
        /// Selects by the locationID and userID, also respects wether or not to Inactive.
        /// </summary>
        /// <param name="locationID">LocationID</param>
        /// <param name="userID">UserID</param>
        /// <param name="showActive">whether or not to show inactive.</param>
        /// <returns>spLocationSelectByIDUserID_Result or null</returns>
        public static spLocationSelectByIDUserID_Result SelectByIDUserID(int locationID, int userID, bool showActive)
        {
            using (var ralderia = new RALDERIAEntities())
            {
                // The flag goes in the same position as showInactive in the constructor's call to
                // this procedure.
                return ralderia.spLocationSelectByIDUserID(locationID, userID, showActive).FirstOrDefault();
            }
        }

        /// <summary>
        /// Data validation helper method.
        /// </summary>
        private void Validate()
        {
            DataValidationHelper.GetErrors(this, true);
        }

        /// <summary>
        /// Helper method for populating combos.
        /// </summary>
        /// <param name="userID">UserID for User</param>
        /// <param name="customerID">CustomerID to filter Locations</param>
        /// <param name="showDealers">Whether to fetch Dealers</param>
        /// <param name="filter">Filter to search '%filter%' and comboitem matches.</param>
        /// <param name="startIndex">startIndex of results</param>
        /// <param name="endIndex">endIndex of results</param>
        /// <returns>List of spLocationByCustomerLookupComboItemsByFilter_Result</returns>
        public static List<spLocationByCustomerLookupComboItemsByFilter_Result> LookupComboItemsByCustomerAndFilter(int userID, int customerID, bool? showDealers, string filter, int startIndex, int endIndex)
        {
            using (var ralderia = new RALDERIAEntities())
            {
                var locations = ralderia.spLocationByCustomerLookupComboItemsByFilter(userID, customerID, showDealers, filter, startIndex, endIndex).ToList();
                return locations;
            }
        }


        /// <summary>
        /// Helper method for populating combos.
        /// </summary>
        /// <param name="userID">UserID for User</param>
        /// <param name="manufacturerID">manufacturerID to filter Locations</param>
        /// <param name="showDealers">Whether to fetch Dealers</param>
        /// <param name="filter">Filter to search '%filter%' and comboitem matches.</param>
        /// <param name="startIndex">startIndex of results</param>
        /// <param name="endIndex">endIndex of results</param>
        /// <returns>List of spLocationByManufacturerLookupComboItemsByFilter_Result</returns>
        public static List<spLocationByManufacturerLookupComboItemsByFilter_Result> LookupComboItemsByManufacturerAndFilter(int userID, int manufacturerID, bool? showDealers, string filter, int startIndex, int endIndex)
        {
            using (var ralderia = new RALDERIAEntities())
            {
                var locations = ralderia.spLocationByManufacturerLookupComboItemsByFilter(userID, manufacturerID, showDealers, filter, startIndex, endIndex).ToList();
                return locations;
            }
        }

        /// <summary>
        /// Validation for inserts
        /// </summary>
        public void ValidateInsert()
        {
            // Required fields and lengths are checked first, so the location code is non-empty
            // before it is used for the uniqueness lookup.
            ValidateRequiredFieldsAndLengths();
            using (var ralderia = new RALDERIAEntities())
            {
                var location = ralderia.spLocationSelectByLocationCode(this.MelsabexLocationCode).FirstOrDefault();
                if (location != null)
                {
                    // A matching row whose fdLocationID is 0 is not treated as a conflict. Only a
                    // real existing ID blocks the insert. Uniqueness is checked on the location
                    // code alone, not on name or SPLC.
                    if (location.fdLocationID != 0)
                    {
                        throw new ValidationException("Location Code: " + this.MelsabexLocationCode + " already exists on another location, and the system requires these values be completely unique.");
                    }
                }
            }
        }

        /// <summary>
        /// Validation for updates
        /// </summary>
        public void ValidateUpdate()
        {
            // LocationID 0 is what an object has when no row was loaded, so it is refused before
            // any length checks or database call.
            if (this.LocationID == 0)
                throw new ValidationException("LocationID must be set before calling update.");

            ValidateRequiredFieldsAndLengths();
        }

        /// <summary>
        /// private method to validate required fields and lengthss
        /// </summary>
        private void ValidateRequiredFieldsAndLengths()
        {
            // Null is treated as an empty string in every check below, so a null property never
            // throws NullReferenceException here. The test is "> 100", so a name of exactly 100
            // characters passes.
            if ((this.LocationName ?? "").Length > 100)
            {
                throw new ValidationException("Location Name Length must be less than 100 characters.");
            }

            // The length limit is checked before emptiness. Both must pass; an empty or null name
            // fails here.
            if ((this.LocationName ?? "").Length == 0)
            {
                throw new ValidationException("Location Name is required");
            }

            if ((this.MelsabexLocationCode ?? "").Length > 20)
            {
                throw new ValidationException("Location Code Length must be less than 20 characters.");
            }
            
            if ((this.MelsabexLocationCode ?? "").Length == 0)
            {
                throw new ValidationException("Location Code is required");
            }
            
            // The shortcut is optional: null or empty passes, and only lengths over 10 fail.
            if ((this.MelsabexLocationCodeShortcut ?? "").Length > 10)
            {
                throw new ValidationException("MelsabexLocationCodeShortcut Length must be less than 10 characters.");
            }
            
            if ((this.MelsabexRampCode ?? "").Length > 20)
            {
                throw new ValidationException("Location Ramp Code Length must be less than 20 characters.");
            }

            if ((this.Address ?? "").Length > 255)
            {
                throw new ValidationException("Location Address Length must be less than 255 characters.");
            }

            if ((this.City ?? "").Length > 50)
            {
                throw new ValidationException("Location City length must be less than 50 characters");
            }

            if ((this.State ?? "").Length > 50)
            {
                throw new ValidationException("Location State length must be less than 50 characters");
            }

            // At most 9 characters. "123456789" passes, but a hyphenated "12345-6789" is 10
            // characters and fails.
            if ((this.Zip ?? "").Length > 9)
            {
                throw new ValidationException("Location Zip code length must be less than 9 characters");
            }

            // At most 17 characters, checked before the required test below. A null SPLC fails as
            // empty.
            if ((this.MelsabexSPLC ?? "").Length > 17)
            {
                throw new ValidationException("Location SPLC code length must be less than 17 characters");
            }

            if ((this.MelsabexSPLC ?? "").Length == 0)
            {
                throw new ValidationException("Location SPLC is required");
            }


        }

        /// <summary>
        /// Method used to insert BO information
        /// </summary>
        /// <returns>int result of procedure</returns>
        [Obsolete("This method is deprecated, please use overload that accepts the event source for the insert")]
        public int Insert()
        {
            ValidateInsert();

            var action = "CREATE";
            using (var tx = new TxScope(TransactionScopeOption.Required))
            {
                using (var ralderia = new RALDERIAEntities())
                {
                    // LocationID is overwritten with the ID the procedure returns. A null result
                    // throws on .Value before any event is logged.
                    this.LocationID = ralderia.dbo_spLocationInsertEF(
                      this.LocationName,
                      this.Description,
                      this.RegionID,
                      this.Capacity,
                      this.MelsabexRampCode,
                      this.MelsabexSPLC,
                      this.MelsabexLocationCodeShortcut,
                      this.MelsabexLocationCode,
                      this.Address,
                      this.City,
                      this.State,
                      this.Zip,
                      this.Country,
                      this.LocationTypeID,
                      this.Active,
                      this.SendEDI,
                      this.MelsabexSite,
                      this.Phone,
                      this.Fax,
                      this.Contact,
                      this.IDMLocationID,
                      this.PDTDestinationApplicationID,
                      this.TimeZoneID,
                      this.Address2,
                      this.UsePrebay,
                      this.CountryID,
                      this.ExcludeArrivalInspectionVehicleLocationUpdate,
                      this.Longitude,
                      this.Latitude,
                      this.PrivilegeID,
                      this.RailLoadingLocation).FirstOrDefault().Value;

                }
                // This overload logs with a fixed event source built here and stamped with local
                // DateTime.Now. Unlike Insert(src), it creates no privilege, and PrivilegeID goes
                // to the procedure exactly as set.
                this.LogEvent(action, this.LocationID, new Log_EventSource("WEB", 0, DateTime.Now, 0, "BO Internal"));
                tx.Complete();
            }

            return this.LocationID;
        }

        /// <summary>
        /// Create's a new privilege, and sets it with the default groups required for CS access.
        /// </summary>
        /// <returns></returns>
        private int CreateLocationPrivAndDefaultGroups()
        {
            Melsabex.SecurityManager.BO.Privilege privilege = new Melsabex.SecurityManager.BO.Privilege();
            // The privilege gets fixed customer and manufacturer IDs and parent 0. Its name and
            // report path are both "IDM Location-" plus the location name, with no space after the
            // hyphen, unlike the group name below.
            privilege.Insert(customerID: 3,
                      manufacturerID: 4,
                      parentPrivilegeID: 0,
                      privilegeName: "IDM Location-" + this.LocationName,
                      description: "Privilege for location",
                      isEdit: false,
                      reportPathName: "IDM Location-" + this.LocationName
                      );
            // The new ID is read from the Privilege object after Insert. It is what this method
            // returns and what Insert(src) stores in PrivilegeID.
            var privID = privilege.PrivilegeID;

            //bind to a default group that is created for all locations
            var _idmGroup = new Melsabex.SecurityManager.BO.Group("IDM Location- " + this.LocationName);

            // The lookup and the insert use the same group name string, "IDM Location- " plus the
            // location name. A second location with the same name reuses the existing group
            // instead of creating another one.
            if (_idmGroup.GroupID == 0)
            {
                _idmGroup.Insert(groupName: "IDM Location- " + this.LocationName,
                    groupDescription: "IDM Location- " + this.LocationName);
            }

            // The IDM location group is always bound, because it is created above when missing.
            // The binding uses the GroupID held by the group object after Insert.
            Group.AddPrivilege(_idmGroup.GroupID, privID);

            //bind to administrators
            var _administratorsGroup = new Melsabex.SecurityManager.BO.Group("Administrators");
            // Each standard group is bound only if the lookup finds it (GroupID nonzero). A group
            // missing from the security data is skipped without an error, so the privilege may end
            // up in fewer groups.
            if (_administratorsGroup.GroupID != 0)
                Group.AddPrivilege(_administratorsGroup.GroupID, privID);

            //bind to accounting
            var _accountingGroup = new Melsabex.SecurityManager.BO.Group("Accounting");
            if (_accountingGroup.GroupID != 0)
                Group.AddPrivilege(_accountingGroup.GroupID, privID);

            //bind to data analysts
            var _dataAnalystsGroup = new Melsabex.SecurityManager.BO.Group("Data Analysts");
            if (_dataAnalystsGroup.GroupID != 0)
                Group.AddPrivilege(_dataAnalystsGroup.GroupID, privID);

            //bind to melsabex admins
            var _melsabexAdminGroup = new Melsabex.SecurityManager.BO.Group("Melsabex Admin");
            if (_melsabexAdminGroup.GroupID != 0)
                Group.AddPrivilege(_melsabexAdminGroup.GroupID, privID);

            //bind to RALDERIA Accounting
            var _ralderiaAccountingGroup = new Melsabex.SecurityManager.BO.Group("RALDERIA Accounting");
            if (_ralderiaAccountingGroup.GroupID != 0)
                Group.AddPrivilege(_ralderiaAccountingGroup.GroupID, privID);
            
            return privID;
        }

        /// <summary>
        /// insert method with eventsource param
        /// </summary>
        /// <param name="src"></param>
        /// <returns></returns>
        public int Insert(Log_EventSource src)
        {
            var action = "CREATE";
            // Validation runs before the transaction opens. A duplicate location code or a bad
            // length therefore throws before any privilege, group or location row is created.
            ValidateInsert();
            using (var tx = new TxScope(TransactionScopeOption.Required))
            {
                // A new privilege is made only when PrivilegeID is null or 0. A caller-supplied
                // nonzero PrivilegeID goes to the insert procedure unchanged and no groups are
                // bound. This has to run before the insert because the procedure stores
                // PrivilegeID.
                if (this.PrivilegeID == null || this.PrivilegeID == 0)
                {
                    PrivilegeID = CreateLocationPrivAndDefaultGroups();
                }

                using (var ralderia = new RALDERIAEntities())
                {
                    // Same procedure and argument order as the obsolete Insert. PrivilegeID now
                    // holds either the caller's value or the one just created.
                    this.LocationID = ralderia.dbo_spLocationInsertEF(
                      this.LocationName,
                      this.Description,
                      this.RegionID,
                      this.Capacity,
                      this.MelsabexRampCode,
                      this.MelsabexSPLC,
                      this.MelsabexLocationCodeShortcut,
                      this.MelsabexLocationCode,
                      this.Address,
                      this.City,
                      this.State,
                      this.Zip,
                      this.Country,
                      this.LocationTypeID,
                      this.Active,
                      this.SendEDI,
                      this.MelsabexSite,
                      this.Phone,
                      this.Fax,
                      this.Contact,
                      this.IDMLocationID,
                      this.PDTDestinationApplicationID,
                      this.TimeZoneID,
                      this.Address2,
                      this.UsePrebay,
                      this.CountryID,
                      this.ExcludeArrivalInspectionVehicleLocationUpdate,
                      this.Longitude,
                      this.Latitude,
                      this.PrivilegeID,
                      this.RailLoadingLocation).FirstOrDefault().Value;

                }


                // Must follow the insert, because the event is keyed by the LocationID the
                // procedure just returned.
                this.LogEvent(action, this.LocationID, src);
                tx.Complete();
            }

            return this.LocationID;
        }

        #region "Dispose Garbage Collection"

        /// <summary>
        /// Public implementation of Dispose pattern callable by consumers.
        /// </summary>
        public void Dispose()
        {
            Dispose(true);
            GC.SuppressFinalize(this);
        }
        /// <summary>
        /// Internal implementation of Dispose pattern callable by consumers.
        /// </summary>
        /// <param name="disposing"></param>
        protected virtual void Dispose(bool disposing)
        {
            if (!disposed)
            {
                try
                {
                    if (disposing)
                    {
                    }
                                        
                    // The context is disposed whether or not disposing is true.
                    if (_ralderia != null) _ralderia.Dispose();
                    disposed = true;
                }
                catch (Exception)
                {
                    // An exception leaves disposed false, so a later Dispose call tries again.
                    return;
                }
            }
        }
        /// <summary>
        /// Used to determine if disposed has occured.
        /// </summary>
        private bool disposed = false;

        #endregion
    }
}

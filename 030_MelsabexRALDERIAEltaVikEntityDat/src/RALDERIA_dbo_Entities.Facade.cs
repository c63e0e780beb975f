/*
 * Exposes stored procedures as typed methods on the RALDERIA_dbo_Entities context. A method with
 * arguments turns each one into an ObjectParameter: a null string or an empty Nullable becomes a
 * parameter that carries only a CLR type, and any other value is sent as it is. The parameters go,
 * with the function-import name, to ExecuteFunction, and the ObjectResult comes back to the caller
 * unchanged. No method keeps state of its own; they share the context instance. Each returned
 * ObjectResult can be enumerated only once.
 */
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using Melsabex.RALDERIA.EltaVik.Entity;

    /// <summary>
    /// Function imports that the RALDERIAEntities facade forwards to this context, and the
    /// dmgprev procedures (damage areas) that 026 calls through the facade.
    /// </summary>
    public partial class RALDERIA_dbo_Entities : BaseContext
    {
        /// <summary>
        /// Runs spLocationSelectByIDUserID with three optional filters and returns its rows as
        /// spLocationSelectByIDUserID_Result objects. For example, locationID 12, userID null and
        /// showInactive false send LocationID = 12, UserID as a typed NULL int, and ShowInactive =
        /// false. The procedure receives an explicit NULL rather than a missing argument. Whether
        /// NULL means "no filter" or "no match" is decided inside the procedure, not here.
        /// </summary>
        public ObjectResult<spLocationSelectByIDUserID_Result> spLocationSelectByIDUserID(Nullable<int> locationID, Nullable<int> userID, Nullable<bool> showInactive)
        {
            // ObjectParameter's value constructor takes the parameter type from the value, so it
            // cannot type a null. The typeof(int) branch names the type explicitly so a NULL can
            // still be sent. The same two-way choice recurs for every argument in this class.
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));

            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));

            var showInactiveParameter = showInactive.HasValue ?
                new ObjectParameter("ShowInactive", showInactive) :
                new ObjectParameter("ShowInactive", typeof(bool));

            // ExecuteFunction runs the procedure during this call; the rows are read and
            // materialized only as the returned ObjectResult is enumerated. Until it is enumerated
            // or disposed, it holds the reader open on the context's connection.
            return this.ExecuteFunction<spLocationSelectByIDUserID_Result>("spLocationSelectByIDUserID", locationIDParameter, userIDParameter, showInactiveParameter);
        }

        /// <summary>
        /// Takes no arguments, so only the function-import name is sent and all selection happens
        /// inside the procedure. A procedure that selects nothing yields an empty ObjectResult, not
        /// null.
        /// </summary>
        public ObjectResult<spLocationTypeGetLocationType_Result> spLocationTypeGetLocationType()
        {
            // The string must match a function-import name in the context's model. A typo here
            // compiles cleanly and fails only when the method is called.
            return this.ExecuteFunction<spLocationTypeGetLocationType_Result>("spLocationTypeGetLocationType");
        }

        /// <summary>
        /// Returns country lookup rows with nothing sent. A second enumeration of the same
        /// ObjectResult throws, so a caller that needs the rows twice should copy them first, for
        /// example with ToList.
        /// </summary>
        public ObjectResult<spCountryLookupSelectAll_Result> spCountryLookupSelectAll()
        {
            return this.ExecuteFunction<spCountryLookupSelectAll_Result>("spCountryLookupSelectAll");
        }

        /// <summary>
        /// Parameterless lookup. Every call issues a fresh command, and nothing is cached on the
        /// context between calls.
        /// </summary>
        public ObjectResult<spTimeZoneLookupSelectAll_Result> spTimeZoneLookupSelectAll()
        {
            return this.ExecuteFunction<spTimeZoneLookupSelectAll_Result>("spTimeZoneLookupSelectAll");
        }

        /// <summary>
        /// Sends 32 arguments to spLocationUpdate and returns the procedure's int column as
        /// ObjectResult&lt;Nullable&lt;int&gt;&gt;. The order differs from dbo_spLocationInsertEF:
        /// locationID sits between sendEDI and melsabexSite, and iDMLocationID follows privilegeID
        /// instead of contact. Positional calls cannot be copied from one method to the other. Both
        /// the country string and countryID are passed independently; nothing here checks that they
        /// agree.
        /// </summary>
        public ObjectResult<Nullable<int>> spLocationUpdate(string locationName, string description, Nullable<int> regionID, Nullable<int> capacity, string melsabexRampCode, string melsabexSPLC, string melsabexLocationCodeShortCut, string melsabexLocationCode, string address, string city, string state, string zipCode, string country, Nullable<int> locationTypeID, Nullable<bool> active, Nullable<bool> sendEDI, Nullable<int> locationID, Nullable<bool> melsabexSite, string phone, string fax, string contact, Nullable<int> pDTDestinationApplicationID, Nullable<int> timeZoneID, string address2, Nullable<bool> usePrebay, Nullable<int> countryID, Nullable<bool> excludeArrivalInspection, Nullable<decimal> longitude, Nullable<decimal> latitude, Nullable<int> privilegeID, Nullable<int> iDMLocationID, Nullable<bool> railLoadingLocation)
        {
            // String arguments are tested with != null instead of HasValue. Only null becomes a
            // typed NULL; an empty or whitespace string is sent as that string, so "" and null
            // reach the procedure as different values.
            var locationNameParameter = locationName != null ?
                new ObjectParameter("LocationName", locationName) :
                new ObjectParameter("LocationName", typeof(string));

            var descriptionParameter = description != null ?
                new ObjectParameter("Description", description) :
                new ObjectParameter("Description", typeof(string));

            var regionIDParameter = regionID.HasValue ?
                new ObjectParameter("RegionID", regionID) :
                new ObjectParameter("RegionID", typeof(int));

            var capacityParameter = capacity.HasValue ?
                new ObjectParameter("Capacity", capacity) :
                new ObjectParameter("Capacity", typeof(int));

            var melsabexRampCodeParameter = melsabexRampCode != null ?
                new ObjectParameter("MelsabexRampCode", melsabexRampCode) :
                new ObjectParameter("MelsabexRampCode", typeof(string));

            var melsabexSPLCParameter = melsabexSPLC != null ?
                new ObjectParameter("MelsabexSPLC", melsabexSPLC) :
                new ObjectParameter("MelsabexSPLC", typeof(string));

            var melsabexLocationCodeShortCutParameter = melsabexLocationCodeShortCut != null ?
                new ObjectParameter("MelsabexLocationCodeShortCut", melsabexLocationCodeShortCut) :
                new ObjectParameter("MelsabexLocationCodeShortCut", typeof(string));

            var melsabexLocationCodeParameter = melsabexLocationCode != null ?
                new ObjectParameter("MelsabexLocationCode", melsabexLocationCode) :
                new ObjectParameter("MelsabexLocationCode", typeof(string));

            var addressParameter = address != null ?
                new ObjectParameter("Address", address) :
                new ObjectParameter("Address", typeof(string));

            var cityParameter = city != null ?
                new ObjectParameter("City", city) :
                new ObjectParameter("City", typeof(string));

            var stateParameter = state != null ?
                new ObjectParameter("State", state) :
                new ObjectParameter("State", typeof(string));

            var zipCodeParameter = zipCode != null ?
                new ObjectParameter("ZipCode", zipCode) :
                new ObjectParameter("ZipCode", typeof(string));

            var countryParameter = country != null ?
                new ObjectParameter("Country", country) :
                new ObjectParameter("Country", typeof(string));

            var locationTypeIDParameter = locationTypeID.HasValue ?
                new ObjectParameter("LocationTypeID", locationTypeID) :
                new ObjectParameter("LocationTypeID", typeof(int));

            var activeParameter = active.HasValue ?
                new ObjectParameter("Active", active) :
                new ObjectParameter("Active", typeof(bool));

            var sendEDIParameter = sendEDI.HasValue ?
                new ObjectParameter("SendEDI", sendEDI) :
                new ObjectParameter("SendEDI", typeof(bool));

            // locationID is built at its signature position, in the middle of the list. It is
            // forwarded without any check, so a null locationID reaches the procedure as NULL like
            // every other argument.
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));

            var melsabexSiteParameter = melsabexSite.HasValue ?
                new ObjectParameter("MelsabexSite", melsabexSite) :
                new ObjectParameter("MelsabexSite", typeof(bool));

            var phoneParameter = phone != null ?
                new ObjectParameter("Phone", phone) :
                new ObjectParameter("Phone", typeof(string));

            var faxParameter = fax != null ?
                new ObjectParameter("Fax", fax) :
                new ObjectParameter("Fax", typeof(string));

            var contactParameter = contact != null ?
                new ObjectParameter("Contact", contact) :
                new ObjectParameter("Contact", typeof(string));

            var pDTDestinationApplicationIDParameter = pDTDestinationApplicationID.HasValue ?
                new ObjectParameter("PDTDestinationApplicationID", pDTDestinationApplicationID) :
                new ObjectParameter("PDTDestinationApplicationID", typeof(int));

            var timeZoneIDParameter = timeZoneID.HasValue ?
                new ObjectParameter("TimeZoneID", timeZoneID) :
                new ObjectParameter("TimeZoneID", typeof(int));

            var address2Parameter = address2 != null ?
                new ObjectParameter("Address2", address2) :
                new ObjectParameter("Address2", typeof(string));

            var usePrebayParameter = usePrebay.HasValue ?
                new ObjectParameter("UsePrebay", usePrebay) :
                new ObjectParameter("UsePrebay", typeof(bool));

            var countryIDParameter = countryID.HasValue ?
                new ObjectParameter("CountryID", countryID) :
                new ObjectParameter("CountryID", typeof(int));

            var excludeArrivalInspectionParameter = excludeArrivalInspection.HasValue ?
                new ObjectParameter("ExcludeArrivalInspection", excludeArrivalInspection) :
                new ObjectParameter("ExcludeArrivalInspection", typeof(bool));

            // Longitude and latitude are decimals handled independently. One can carry a value
            // while the other is sent as NULL; this method does not require them to be set
            // together.
            var longitudeParameter = longitude.HasValue ?
                new ObjectParameter("Longitude", longitude) :
                new ObjectParameter("Longitude", typeof(decimal));

            var latitudeParameter = latitude.HasValue ?
                new ObjectParameter("Latitude", latitude) :
                new ObjectParameter("Latitude", typeof(decimal));

            var privilegeIDParameter = privilegeID.HasValue ?
                new ObjectParameter("PrivilegeID", privilegeID) :
                new ObjectParameter("PrivilegeID", typeof(int));

            // iDMLocationID is built here, after privilegeID, matching this method's signature.
            // The insert method places it right after contact instead.
            var iDMLocationIDParameter = iDMLocationID.HasValue ?
                new ObjectParameter("IDMLocationID", iDMLocationID) :
                new ObjectParameter("IDMLocationID", typeof(int));

            var railLoadingLocationParameter = railLoadingLocation.HasValue ?
                new ObjectParameter("RailLoadingLocation", railLoadingLocation) :
                new ObjectParameter("RailLoadingLocation", typeof(bool));

            // The ObjectParameter array follows the signature order exactly. Adding a field means
            // adding it to the signature, building its parameter in the same pattern, and placing
            // it in this array; a parameter built but left out of the array is never sent.
            return this.ExecuteFunction<Nullable<int>>("spLocationUpdate", locationNameParameter, descriptionParameter, regionIDParameter, capacityParameter, melsabexRampCodeParameter, melsabexSPLCParameter, melsabexLocationCodeShortCutParameter, melsabexLocationCodeParameter, addressParameter, cityParameter, stateParameter, zipCodeParameter, countryParameter, locationTypeIDParameter, activeParameter, sendEDIParameter, locationIDParameter, melsabexSiteParameter, phoneParameter, faxParameter, contactParameter, pDTDestinationApplicationIDParameter, timeZoneIDParameter, address2Parameter, usePrebayParameter, countryIDParameter, excludeArrivalInspectionParameter, longitudeParameter, latitudeParameter, privilegeIDParameter, iDMLocationIDParameter, railLoadingLocationParameter);
        }

        /// <summary>
        /// Fetches dwell-time rows by two int keys. Either key may be null and is then sent as a
        /// typed NULL int, for example customerID 7 with locationID null.
        /// </summary>
        public ObjectResult<spEstimatedLocationDwellTimesFetchByCustomerIDLocationID_Result> spEstimatedLocationDwellTimesFetchByCustomerIDLocationID(Nullable<int> customerID, Nullable<int> locationID)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));

            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));

            return this.ExecuteFunction<spEstimatedLocationDwellTimesFetchByCustomerIDLocationID_Result>("spEstimatedLocationDwellTimesFetchByCustomerIDLocationID", customerIDParameter, locationIDParameter);
        }

        /// <summary>
        /// Parameterless; returns spManufacturerModelFetchAll_Result rows built from whatever the
        /// procedure selects.
        /// </summary>
        public ObjectResult<spManufacturerModelFetchAll_Result> spManufacturerModelFetchAll()
        {
            return this.ExecuteFunction<spManufacturerModelFetchAll_Result>("spManufacturerModelFetchAll");
        }

        /// <summary>
        /// Inserts a dwell-time record from eleven arguments and returns
        /// ObjectResult&lt;Nullable&lt;decimal&gt;&gt;, not int. A caller that needs an int must
        /// convert; for example, 250m converts to 250 with Convert.ToInt32. Unlike the update
        /// method, this one takes userID and no estimatedLocationDwellTimeID.
        /// </summary>
        public ObjectResult<Nullable<decimal>> spEstimatedLocationDwellTimeInsert(Nullable<int> customerID, Nullable<int> locationID, Nullable<int> manufacturerModelID, Nullable<decimal> daysEstimatedDwell, Nullable<int> dwellTypeID, Nullable<int> userID, Nullable<System.DateTime> endEffectiveDate, Nullable<int> endEffectiveDateUserID, Nullable<System.DateTime> modifyDate, Nullable<int> modifiedLastByUserID, string comment)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));

            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));

            var manufacturerModelIDParameter = manufacturerModelID.HasValue ?
                new ObjectParameter("ManufacturerModelID", manufacturerModelID) :
                new ObjectParameter("ManufacturerModelID", typeof(int));

            // daysEstimatedDwell is a decimal and passes through unrounded. For example, 2.5m is
            // sent as 2.5; this method applies no scale or rounding of its own.
            var daysEstimatedDwellParameter = daysEstimatedDwell.HasValue ?
                new ObjectParameter("DaysEstimatedDwell", daysEstimatedDwell) :
                new ObjectParameter("DaysEstimatedDwell", typeof(decimal));

            var dwellTypeIDParameter = dwellTypeID.HasValue ?
                new ObjectParameter("DwellTypeID", dwellTypeID) :
                new ObjectParameter("DwellTypeID", typeof(int));

            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));

            // DateTime values are sent as given, with no time-zone or UTC conversion in this
            // method. A null end date goes as a typed NULL DateTime.
            var endEffectiveDateParameter = endEffectiveDate.HasValue ?
                new ObjectParameter("EndEffectiveDate", endEffectiveDate) :
                new ObjectParameter("EndEffectiveDate", typeof(System.DateTime));

            var endEffectiveDateUserIDParameter = endEffectiveDateUserID.HasValue ?
                new ObjectParameter("EndEffectiveDateUserID", endEffectiveDateUserID) :
                new ObjectParameter("EndEffectiveDateUserID", typeof(int));

            var modifyDateParameter = modifyDate.HasValue ?
                new ObjectParameter("ModifyDate", modifyDate) :
                new ObjectParameter("ModifyDate", typeof(System.DateTime));

            var modifiedLastByUserIDParameter = modifiedLastByUserID.HasValue ?
                new ObjectParameter("ModifiedLastByUserID", modifiedLastByUserID) :
                new ObjectParameter("ModifiedLastByUserID", typeof(int));

            var commentParameter = comment != null ?
                new ObjectParameter("Comment", comment) :
                new ObjectParameter("Comment", typeof(string));

            // Eleven parameters, sent in the same order as the signature. The decimal result type
            // here must match the function import's return type, or materialization fails when the
            // result is read.
            return this.ExecuteFunction<Nullable<decimal>>("spEstimatedLocationDwellTimeInsert", customerIDParameter, locationIDParameter, manufacturerModelIDParameter, daysEstimatedDwellParameter, dwellTypeIDParameter, userIDParameter, endEffectiveDateParameter, endEffectiveDateUserIDParameter, modifyDateParameter, modifiedLastByUserIDParameter, commentParameter);
        }

        /// <summary>
        /// Updates the dwell-time record identified by estimatedLocationDwellTimeID, which comes
        /// first. It carries the same fields as the insert except userID, and returns
        /// Nullable&lt;int&gt; rather than decimal.
        /// </summary>
        public ObjectResult<Nullable<int>> spEstimatedLocationDwellTimeUpdateByID(Nullable<int> estimatedLocationDwellTimeID, Nullable<int> customerID, Nullable<int> locationID, Nullable<int> manufacturerModelID, Nullable<decimal> daysEstimatedDwell, Nullable<int> dwellTypeID, Nullable<System.DateTime> endEffectiveDate, Nullable<int> endEffectiveDateUserID, Nullable<System.DateTime> modifyDate, Nullable<int> modifiedLastByUserID, string comment)
        {
            // The record ID is built first and also comes first in the ExecuteFunction array. A
            // null ID is forwarded as NULL like any other field.
            var estimatedLocationDwellTimeIDParameter = estimatedLocationDwellTimeID.HasValue ?
                new ObjectParameter("EstimatedLocationDwellTimeID", estimatedLocationDwellTimeID) :
                new ObjectParameter("EstimatedLocationDwellTimeID", typeof(int));

            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));

            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));

            var manufacturerModelIDParameter = manufacturerModelID.HasValue ?
                new ObjectParameter("ManufacturerModelID", manufacturerModelID) :
                new ObjectParameter("ManufacturerModelID", typeof(int));

            var daysEstimatedDwellParameter = daysEstimatedDwell.HasValue ?
                new ObjectParameter("DaysEstimatedDwell", daysEstimatedDwell) :
                new ObjectParameter("DaysEstimatedDwell", typeof(decimal));

            var dwellTypeIDParameter = dwellTypeID.HasValue ?
                new ObjectParameter("DwellTypeID", dwellTypeID) :
                new ObjectParameter("DwellTypeID", typeof(int));

            var endEffectiveDateParameter = endEffectiveDate.HasValue ?
                new ObjectParameter("EndEffectiveDate", endEffectiveDate) :
                new ObjectParameter("EndEffectiveDate", typeof(System.DateTime));

            var endEffectiveDateUserIDParameter = endEffectiveDateUserID.HasValue ?
                new ObjectParameter("EndEffectiveDateUserID", endEffectiveDateUserID) :
                new ObjectParameter("EndEffectiveDateUserID", typeof(int));

            var modifyDateParameter = modifyDate.HasValue ?
                new ObjectParameter("ModifyDate", modifyDate) :
                new ObjectParameter("ModifyDate", typeof(System.DateTime));

            var modifiedLastByUserIDParameter = modifiedLastByUserID.HasValue ?
                new ObjectParameter("ModifiedLastByUserID", modifiedLastByUserID) :
                new ObjectParameter("ModifiedLastByUserID", typeof(int));

            var commentParameter = comment != null ?
                new ObjectParameter("Comment", comment) :
                new ObjectParameter("Comment", typeof(string));

            // The returned int rows are whatever the procedure selects. Because the update runs
            // during this call, it takes effect even if the caller never enumerates the result.
            return this.ExecuteFunction<Nullable<int>>("spEstimatedLocationDwellTimeUpdateByID", estimatedLocationDwellTimeIDParameter, customerIDParameter, locationIDParameter, manufacturerModelIDParameter, daysEstimatedDwellParameter, dwellTypeIDParameter, endEffectiveDateParameter, endEffectiveDateUserIDParameter, modifyDateParameter, modifiedLastByUserIDParameter, commentParameter);
        }

        /// <summary>
        /// Takes the same three optional arguments, in the same order, as spLocationSelectAll. The
        /// two methods differ only in the procedure name and the result row type.
        /// </summary>
        public ObjectResult<spLocationLookupComboSelectAll_Result> spLocationLookupComboSelectAll(Nullable<int> userID, Nullable<bool> showDealers, Nullable<bool> showInactive)
        {
            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));

            // showDealers and showInactive are Nullable<bool>. Three states reach the procedure:
            // true, false, or NULL when no value is given.
            var showDealersParameter = showDealers.HasValue ?
                new ObjectParameter("ShowDealers", showDealers) :
                new ObjectParameter("ShowDealers", typeof(bool));

            var showInactiveParameter = showInactive.HasValue ?
                new ObjectParameter("ShowInactive", showInactive) :
                new ObjectParameter("ShowInactive", typeof(bool));

            return this.ExecuteFunction<spLocationLookupComboSelectAll_Result>("spLocationLookupComboSelectAll", userIDParameter, showDealersParameter, showInactiveParameter);
        }

        /// <summary>
        /// Fetches by a single ID. If no row matches, the ObjectResult enumerates as empty; this
        /// method does not test for that.
        /// </summary>
        public ObjectResult<spEstimatedLocationDwellTimesFetchByID_Result> spEstimatedLocationDwellTimesFetchByID(Nullable<int> estimatedLocationDwellTimeID)
        {
            var estimatedLocationDwellTimeIDParameter = estimatedLocationDwellTimeID.HasValue ?
                new ObjectParameter("EstimatedLocationDwellTimeID", estimatedLocationDwellTimeID) :
                new ObjectParameter("EstimatedLocationDwellTimeID", typeof(int));

            return this.ExecuteFunction<spEstimatedLocationDwellTimesFetchByID_Result>("spEstimatedLocationDwellTimesFetchByID", estimatedLocationDwellTimeIDParameter);
        }

        /// <summary>
        /// Same argument handling as spLocationLookupComboSelectAll. For example, userID 3 with
        /// both flags null sends UserID = 3 and two typed NULL bools.
        /// </summary>
        public ObjectResult<spLocationSelectAll_Result> spLocationSelectAll(Nullable<int> userID, Nullable<bool> showDealers, Nullable<bool> showInactive)
        {
            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));

            var showDealersParameter = showDealers.HasValue ?
                new ObjectParameter("ShowDealers", showDealers) :
                new ObjectParameter("ShowDealers", typeof(bool));

            var showInactiveParameter = showInactive.HasValue ?
                new ObjectParameter("ShowInactive", showInactive) :
                new ObjectParameter("ShowInactive", typeof(bool));

            return this.ExecuteFunction<spLocationSelectAll_Result>("spLocationSelectAll", userIDParameter, showDealersParameter, showInactiveParameter);
        }

        /// <summary>
        /// Updates a customer from ten arguments, with customerID first, and returns the
        /// procedure's int column. acuityCustomerNumber and customerCode are strings, so an empty
        /// string is stored or compared as empty rather than as NULL.
        /// </summary>
        public ObjectResult<Nullable<int>> spCustomerUpdateByCustomerID(Nullable<int> customerID, string customerName, string description, Nullable<bool> active, Nullable<int> privilegeID, string acuityCustomerNumber, string customerCode, Nullable<int> createUserId, Nullable<System.DateTime> endEffectiveDate, Nullable<int> endUserId)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));

            var customerNameParameter = customerName != null ?
                new ObjectParameter("CustomerName", customerName) :
                new ObjectParameter("CustomerName", typeof(string));

            var descriptionParameter = description != null ?
                new ObjectParameter("Description", description) :
                new ObjectParameter("Description", typeof(string));

            var activeParameter = active.HasValue ?
                new ObjectParameter("Active", active) :
                new ObjectParameter("Active", typeof(bool));

            var privilegeIDParameter = privilegeID.HasValue ?
                new ObjectParameter("PrivilegeID", privilegeID) :
                new ObjectParameter("PrivilegeID", typeof(int));

            var acuityCustomerNumberParameter = acuityCustomerNumber != null ?
                new ObjectParameter("AcuityCustomerNumber", acuityCustomerNumber) :
                new ObjectParameter("AcuityCustomerNumber", typeof(string));

            var customerCodeParameter = customerCode != null ?
                new ObjectParameter("CustomerCode", customerCode) :
                new ObjectParameter("CustomerCode", typeof(string));

            // createUserId and endUserId are sent as ints named CreateUserId and EndUserId. Their
            // ObjectParameter names must match the function import's parameter names.
            var createUserIdParameter = createUserId.HasValue ?
                new ObjectParameter("CreateUserId", createUserId) :
                new ObjectParameter("CreateUserId", typeof(int));

            // The end date and endUserId are built independently, so a call may send a date with a
            // NULL user or the reverse.
            var endEffectiveDateParameter = endEffectiveDate.HasValue ?
                new ObjectParameter("EndEffectiveDate", endEffectiveDate) :
                new ObjectParameter("EndEffectiveDate", typeof(System.DateTime));

            var endUserIdParameter = endUserId.HasValue ?
                new ObjectParameter("EndUserId", endUserId) :
                new ObjectParameter("EndUserId", typeof(int));

            return this.ExecuteFunction<Nullable<int>>("spCustomerUpdateByCustomerID", customerIDParameter, customerNameParameter, descriptionParameter, activeParameter, privilegeIDParameter, acuityCustomerNumberParameter, customerCodeParameter, createUserIdParameter, endEffectiveDateParameter, endUserIdParameter);
        }

        /// <summary>
        /// Two int keys, customerID then carrierID, each becoming a typed NULL when absent.
        /// </summary>
        public ObjectResult<spCustomerCarrierFetchByCustomerIDCarrierID_Result> spCustomerCarrierFetchByCustomerIDCarrierID(Nullable<int> customerID, Nullable<int> carrierID)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));

            var carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("CarrierID", carrierID) :
                new ObjectParameter("CarrierID", typeof(int));

            return this.ExecuteFunction<spCustomerCarrierFetchByCustomerIDCarrierID_Result>("spCustomerCarrierFetchByCustomerIDCarrierID", customerIDParameter, carrierIDParameter);
        }

        /// <summary>
        /// Parameterless; returns spCustomerSelectAll_Result rows.
        /// </summary>
        public ObjectResult<spCustomerSelectAll_Result> spCustomerSelectAll()
        {
            return this.ExecuteFunction<spCustomerSelectAll_Result>("spCustomerSelectAll");
        }

        /// <summary>
        /// The only argument is a string key. Null sends a typed NULL string, while "" is sent as
        /// an empty string, so the two can match different rows.
        /// </summary>
        public ObjectResult<spEventSourceSelectByEventSource_Result> spEventSourceSelectByEventSource(string eventSource)
        {
            var eventSourceParameter = eventSource != null ?
                new ObjectParameter("EventSource", eventSource) :
                new ObjectParameter("EventSource", typeof(string));

            return this.ExecuteFunction<spEventSourceSelectByEventSource_Result>("spEventSourceSelectByEventSource", eventSourceParameter);
        }

        /// <summary>
        /// Parameterless; returns spStatusSelectActive_Result rows as the procedure selects them.
        /// </summary>
        public ObjectResult<spStatusSelectActive_Result> spStatusSelectActive()
        {
            return this.ExecuteFunction<spStatusSelectActive_Result>("spStatusSelectActive");
        }

        /// <summary>
        /// Sends six arguments to dbo_spLocationDealerManufacturerInsertEF: two int keys, then four
        /// strings. Each string follows the null-versus-empty rule. The method returns the
        /// procedure's int column.
        /// </summary>
        public ObjectResult<Nullable<int>> dbo_spLocationDealerManufacturerInsertEF(Nullable<int> locationID, Nullable<int> manufacturerID, string dealerCode, string market, string region, string sellingCode)
        {
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));

            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));

            var dealerCodeParameter = dealerCode != null ?
                new ObjectParameter("DealerCode", dealerCode) :
                new ObjectParameter("DealerCode", typeof(string));

            var marketParameter = market != null ?
                new ObjectParameter("Market", market) :
                new ObjectParameter("Market", typeof(string));

            var regionParameter = region != null ?
                new ObjectParameter("Region", region) :
                new ObjectParameter("Region", typeof(string));

            var sellingCodeParameter = sellingCode != null ?
                new ObjectParameter("SellingCode", sellingCode) :
                new ObjectParameter("SellingCode", typeof(string));

            return this.ExecuteFunction<Nullable<int>>("dbo_spLocationDealerManufacturerInsertEF", locationIDParameter, manufacturerIDParameter, dealerCodeParameter, marketParameter, regionParameter, sellingCodeParameter);
        }

        /// <summary>
        /// Inserts a location from 31 arguments. It is the update's list without locationID, with
        /// iDMLocationID moved to follow contact. It returns
        /// ObjectResult&lt;Nullable&lt;int&gt;&gt;, so whatever int the procedure selects reaches
        /// the caller unchanged.
        /// </summary>
        public ObjectResult<Nullable<int>> dbo_spLocationInsertEF(string locationName, string description, Nullable<int> regionID, Nullable<int> capacity, string melsabexRampCode, string melsabexSPLC, string melsabexLocationCodeShortCut, string melsabexLocationCode, string address, string city, string state, string zipCode, string country, Nullable<int> locationTypeID, Nullable<bool> active, Nullable<bool> sendEDI, Nullable<bool> melsabexSite, string phone, string fax, string contact, Nullable<int> iDMLocationID, Nullable<int> pDTDestinationApplicationID, Nullable<int> timeZoneID, string address2, Nullable<bool> usePrebay, Nullable<int> countryID, Nullable<bool> excludeArrivalInspection, Nullable<decimal> longitude, Nullable<decimal> latitude, Nullable<int> privilegeID, Nullable<bool> railLoadingLocation)
        {
            var locationNameParameter = locationName != null ?
                new ObjectParameter("LocationName", locationName) :
                new ObjectParameter("LocationName", typeof(string));

            var descriptionParameter = description != null ?
                new ObjectParameter("Description", description) :
                new ObjectParameter("Description", typeof(string));

            var regionIDParameter = regionID.HasValue ?
                new ObjectParameter("RegionID", regionID) :
                new ObjectParameter("RegionID", typeof(int));

            var capacityParameter = capacity.HasValue ?
                new ObjectParameter("Capacity", capacity) :
                new ObjectParameter("Capacity", typeof(int));

            var melsabexRampCodeParameter = melsabexRampCode != null ?
                new ObjectParameter("MelsabexRampCode", melsabexRampCode) :
                new ObjectParameter("MelsabexRampCode", typeof(string));

            var melsabexSPLCParameter = melsabexSPLC != null ?
                new ObjectParameter("MelsabexSPLC", melsabexSPLC) :
                new ObjectParameter("MelsabexSPLC", typeof(string));

            var melsabexLocationCodeShortCutParameter = melsabexLocationCodeShortCut != null ?
                new ObjectParameter("MelsabexLocationCodeShortCut", melsabexLocationCodeShortCut) :
                new ObjectParameter("MelsabexLocationCodeShortCut", typeof(string));

            var melsabexLocationCodeParameter = melsabexLocationCode != null ?
                new ObjectParameter("MelsabexLocationCode", melsabexLocationCode) :
                new ObjectParameter("MelsabexLocationCode", typeof(string));

            var addressParameter = address != null ?
                new ObjectParameter("Address", address) :
                new ObjectParameter("Address", typeof(string));

            var cityParameter = city != null ?
                new ObjectParameter("City", city) :
                new ObjectParameter("City", typeof(string));

            var stateParameter = state != null ?
                new ObjectParameter("State", state) :
                new ObjectParameter("State", typeof(string));

            var zipCodeParameter = zipCode != null ?
                new ObjectParameter("ZipCode", zipCode) :
                new ObjectParameter("ZipCode", typeof(string));

            var countryParameter = country != null ?
                new ObjectParameter("Country", country) :
                new ObjectParameter("Country", typeof(string));

            var locationTypeIDParameter = locationTypeID.HasValue ?
                new ObjectParameter("LocationTypeID", locationTypeID) :
                new ObjectParameter("LocationTypeID", typeof(int));

            var activeParameter = active.HasValue ?
                new ObjectParameter("Active", active) :
                new ObjectParameter("Active", typeof(bool));

            var sendEDIParameter = sendEDI.HasValue ?
                new ObjectParameter("SendEDI", sendEDI) :
                new ObjectParameter("SendEDI", typeof(bool));

            var melsabexSiteParameter = melsabexSite.HasValue ?
                new ObjectParameter("MelsabexSite", melsabexSite) :
                new ObjectParameter("MelsabexSite", typeof(bool));

            var phoneParameter = phone != null ?
                new ObjectParameter("Phone", phone) :
                new ObjectParameter("Phone", typeof(string));

            var faxParameter = fax != null ?
                new ObjectParameter("Fax", fax) :
                new ObjectParameter("Fax", typeof(string));

            var contactParameter = contact != null ?
                new ObjectParameter("Contact", contact) :
                new ObjectParameter("Contact", typeof(string));

            // iDMLocationID is built right after contact, matching this method's signature. In
            // spLocationUpdate it comes after privilegeID instead.
            var iDMLocationIDParameter = iDMLocationID.HasValue ?
                new ObjectParameter("IDMLocationID", iDMLocationID) :
                new ObjectParameter("IDMLocationID", typeof(int));

            var pDTDestinationApplicationIDParameter = pDTDestinationApplicationID.HasValue ?
                new ObjectParameter("PDTDestinationApplicationID", pDTDestinationApplicationID) :
                new ObjectParameter("PDTDestinationApplicationID", typeof(int));

            var timeZoneIDParameter = timeZoneID.HasValue ?
                new ObjectParameter("TimeZoneID", timeZoneID) :
                new ObjectParameter("TimeZoneID", typeof(int));

            var address2Parameter = address2 != null ?
                new ObjectParameter("Address2", address2) :
                new ObjectParameter("Address2", typeof(string));

            var usePrebayParameter = usePrebay.HasValue ?
                new ObjectParameter("UsePrebay", usePrebay) :
                new ObjectParameter("UsePrebay", typeof(bool));

            var countryIDParameter = countryID.HasValue ?
                new ObjectParameter("CountryID", countryID) :
                new ObjectParameter("CountryID", typeof(int));

            var excludeArrivalInspectionParameter = excludeArrivalInspection.HasValue ?
                new ObjectParameter("ExcludeArrivalInspection", excludeArrivalInspection) :
                new ObjectParameter("ExcludeArrivalInspection", typeof(bool));

            var longitudeParameter = longitude.HasValue ?
                new ObjectParameter("Longitude", longitude) :
                new ObjectParameter("Longitude", typeof(decimal));

            var latitudeParameter = latitude.HasValue ?
                new ObjectParameter("Latitude", latitude) :
                new ObjectParameter("Latitude", typeof(decimal));

            var privilegeIDParameter = privilegeID.HasValue ?
                new ObjectParameter("PrivilegeID", privilegeID) :
                new ObjectParameter("PrivilegeID", typeof(int));

            var railLoadingLocationParameter = railLoadingLocation.HasValue ?
                new ObjectParameter("RailLoadingLocation", railLoadingLocation) :
                new ObjectParameter("RailLoadingLocation", typeof(bool));

            // The array mirrors the 31-argument signature order. Keeping it in step with the
            // signature is what guarantees every field is sent.
            return this.ExecuteFunction<Nullable<int>>("dbo_spLocationInsertEF", locationNameParameter, descriptionParameter, regionIDParameter, capacityParameter, melsabexRampCodeParameter, melsabexSPLCParameter, melsabexLocationCodeShortCutParameter, melsabexLocationCodeParameter, addressParameter, cityParameter, stateParameter, zipCodeParameter, countryParameter, locationTypeIDParameter, activeParameter, sendEDIParameter, melsabexSiteParameter, phoneParameter, faxParameter, contactParameter, iDMLocationIDParameter, pDTDestinationApplicationIDParameter, timeZoneIDParameter, address2Parameter, usePrebayParameter, countryIDParameter, excludeArrivalInspectionParameter, longitudeParameter, latitudeParameter, privilegeIDParameter, railLoadingLocationParameter);
        }

        /// <summary>
        /// Returns single string values rather than row objects. An element is null when the
        /// selected column is NULL, so callers reading it should allow for that.
        /// </summary>
        public ObjectResult<string> spCustomerOptionCodeSelectByVehicleEventID(Nullable<int> vehicleEventID)
        {
            var vehicleEventIDParameter = vehicleEventID.HasValue ?
                new ObjectParameter("VehicleEventID", vehicleEventID) :
                new ObjectParameter("VehicleEventID", typeof(int));

            return this.ExecuteFunction<string>("spCustomerOptionCodeSelectByVehicleEventID", vehicleEventIDParameter);
        }

        /// <summary>
        /// Looks up by one int. Null sends a typed NULL, and the rows come back as
        /// dbo_spTransportationModeSelect_Result.
        /// </summary>
        public ObjectResult<dbo_spTransportationModeSelect_Result> dbo_spTransportationModeSelect(Nullable<int> transportationModeID)
        {
            var transportationModeIDParameter = transportationModeID.HasValue ?
                new ObjectParameter("TransportationModeID", transportationModeID) :
                new ObjectParameter("TransportationModeID", typeof(int));

            return this.ExecuteFunction<dbo_spTransportationModeSelect_Result>("dbo_spTransportationModeSelect", transportationModeIDParameter);
        }

        /// <summary>
        /// Sends loadId and modeIdentifier, named LoadId and ModeIdentifier. The procedure runs
        /// during this call, and its int output, if any, is in the returned ObjectResult.
        /// </summary>
        public ObjectResult<Nullable<int>> spLoadUpdateModeIdentifier(Nullable<int> loadId, string modeIdentifier)
        {
            var loadIdParameter = loadId.HasValue ?
                new ObjectParameter("LoadId", loadId) :
                new ObjectParameter("LoadId", typeof(int));

            var modeIdentifierParameter = modeIdentifier != null ?
                new ObjectParameter("ModeIdentifier", modeIdentifier) :
                new ObjectParameter("ModeIdentifier", typeof(string));

            return this.ExecuteFunction<Nullable<int>>("spLoadUpdateModeIdentifier", loadIdParameter, modeIdentifierParameter);
        }

        /// <summary>
        /// One int key, vehicleID. The rows come back as
        /// dbo_spVehicleVesselVoyageXRefSelectByVehicleID_Result objects.
        /// </summary>
        public ObjectResult<dbo_spVehicleVesselVoyageXRefSelectByVehicleID_Result> dbo_spVehicleVesselVoyageXRefSelectByVehicleID(Nullable<int> vehicleID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));

            return this.ExecuteFunction<dbo_spVehicleVesselVoyageXRefSelectByVehicleID_Result>("dbo_spVehicleVesselVoyageXRefSelectByVehicleID", vehicleIDParameter);
        }

        /// <summary>
        /// Combines an int and a string key: manufacturerID first, then plantCode. Either may be
        /// null independently.
        /// </summary>
        public ObjectResult<dbo_spPlantSelectByManufacturerIDPlantCode_Result> dbo_spPlantSelectByManufacturerIDPlantCode(Nullable<int> manufacturerID, string plantCode)
        {
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));

            var plantCodeParameter = plantCode != null ?
                new ObjectParameter("PlantCode", plantCode) :
                new ObjectParameter("PlantCode", typeof(string));

            return this.ExecuteFunction<dbo_spPlantSelectByManufacturerIDPlantCode_Result>("dbo_spPlantSelectByManufacturerIDPlantCode", manufacturerIDParameter, plantCodeParameter);
        }

        /// <summary>
        /// Returns string values. vINYearDigit is typed as string, not char, so it can be null and
        /// then goes as a typed NULL string.
        /// </summary>
        public ObjectResult<string> dbo_spVINYearSelectByManufacturerIDVINYearDigit(Nullable<int> manufacturerID, string vINYearDigit)
        {
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));

            var vINYearDigitParameter = vINYearDigit != null ?
                new ObjectParameter("VINYearDigit", vINYearDigit) :
                new ObjectParameter("VINYearDigit", typeof(string));

            return this.ExecuteFunction<string>("dbo_spVINYearSelectByManufacturerIDVINYearDigit", manufacturerIDParameter, vINYearDigitParameter);
        }

        /// <summary>
        /// Returns an int column for a manufacturerID and vINModel pair, sent in that order.
        /// dbo_spVINModelSelectByVINModelManufacturerID takes the same two values in the opposite
        /// order.
        /// </summary>
        public ObjectResult<Nullable<int>> dbo_spVINModelSelectWeightByVINModelManufacturerID(Nullable<int> manufacturerID, string vINModel)
        {
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));

            var vINModelParameter = vINModel != null ?
                new ObjectParameter("VINModel", vINModel) :
                new ObjectParameter("VINModel", typeof(string));

            return this.ExecuteFunction<Nullable<int>>("dbo_spVINModelSelectWeightByVINModelManufacturerID", manufacturerIDParameter, vINModelParameter);
        }

        /// <summary>
        /// Fetches rows by loadID, which is sent as a typed NULL int when absent.
        /// </summary>
        public ObjectResult<spLoadVehicleSelectAllByLoadID_Result> spLoadVehicleSelectAllByLoadID(Nullable<int> loadID)
        {
            var loadIDParameter = loadID.HasValue ?
                new ObjectParameter("LoadID", loadID) :
                new ObjectParameter("LoadID", typeof(int));

            return this.ExecuteFunction<spLoadVehicleSelectAllByLoadID_Result>("spLoadVehicleSelectAllByLoadID", loadIDParameter);
        }

        /// <summary>
        /// Pairs customerID with customerLocationCode. An empty code is sent as "" and is not
        /// treated as missing.
        /// </summary>
        public ObjectResult<dbo_spCustomerLocationSelectByCustomerLocationCode_Result> dbo_spCustomerLocationSelectByCustomerLocationCode(Nullable<int> customerID, string customerLocationCode)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));

            var customerLocationCodeParameter = customerLocationCode != null ?
                new ObjectParameter("CustomerLocationCode", customerLocationCode) :
                new ObjectParameter("CustomerLocationCode", typeof(string));

            return this.ExecuteFunction<dbo_spCustomerLocationSelectByCustomerLocationCode_Result>("dbo_spCustomerLocationSelectByCustomerLocationCode", customerIDParameter, customerLocationCodeParameter);
        }

        /// <summary>
        /// One int key, possessorID. The rows come back as spLoadSelectByPossessorID_Result
        /// objects.
        /// </summary>
        public ObjectResult<spLoadSelectByPossessorID_Result> spLoadSelectByPossessorID(Nullable<int> possessorID)
        {
            var possessorIDParameter = possessorID.HasValue ?
                new ObjectParameter("PossessorID", possessorID) :
                new ObjectParameter("PossessorID", typeof(int));

            return this.ExecuteFunction<spLoadSelectByPossessorID_Result>("spLoadSelectByPossessorID", possessorIDParameter);
        }

        /// <summary>
        /// Returns spVehicleUserHasPrivilege_Result rows rather than a bool. Any yes/no reading
        /// depends on the columns of that result type.
        /// </summary>
        public ObjectResult<spVehicleUserHasPrivilege_Result> spVehicleUserHasPrivilege(Nullable<int> vehicleID, Nullable<int> userID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));

            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));

            return this.ExecuteFunction<spVehicleUserHasPrivilege_Result>("spVehicleUserHasPrivilege", vehicleIDParameter, userIDParameter);
        }

        /// <summary>
        /// Sends loadId, iDMDestinationId and userId, in that order, and returns int rows. Its
        /// counterpart for the origin side takes the same shape with iDMOriginId in second place.
        /// </summary>
        public ObjectResult<Nullable<int>> spLoadUpdateVehicleDestbyIDMDestIDforPossessorTransLoad(Nullable<int> loadId, Nullable<int> iDMDestinationId, Nullable<int> userId)
        {
            var loadIdParameter = loadId.HasValue ?
                new ObjectParameter("LoadId", loadId) :
                new ObjectParameter("LoadId", typeof(int));

            var iDMDestinationIdParameter = iDMDestinationId.HasValue ?
                new ObjectParameter("IDMDestinationId", iDMDestinationId) :
                new ObjectParameter("IDMDestinationId", typeof(int));

            var userIdParameter = userId.HasValue ?
                new ObjectParameter("UserId", userId) :
                new ObjectParameter("UserId", typeof(int));

            return this.ExecuteFunction<Nullable<int>>("spLoadUpdateVehicleDestbyIDMDestIDforPossessorTransLoad", loadIdParameter, iDMDestinationIdParameter, userIdParameter);
        }

        /// <summary>
        /// Same three-argument shape as the destination variant. Only the second parameter's name,
        /// IDMOriginId, and the procedure called differ.
        /// </summary>
        public ObjectResult<Nullable<int>> spLoadUpdateVehicleOriginbyIDMOriginIDforPossessorTransLoad(Nullable<int> loadId, Nullable<int> iDMOriginId, Nullable<int> userId)
        {
            var loadIdParameter = loadId.HasValue ?
                new ObjectParameter("LoadId", loadId) :
                new ObjectParameter("LoadId", typeof(int));

            var iDMOriginIdParameter = iDMOriginId.HasValue ?
                new ObjectParameter("IDMOriginId", iDMOriginId) :
                new ObjectParameter("IDMOriginId", typeof(int));

            var userIdParameter = userId.HasValue ?
                new ObjectParameter("UserId", userId) :
                new ObjectParameter("UserId", typeof(int));

            return this.ExecuteFunction<Nullable<int>>("spLoadUpdateVehicleOriginbyIDMOriginIDforPossessorTransLoad", loadIdParameter, iDMOriginIdParameter, userIdParameter);
        }

        /// <summary>
        /// Sends a country name and returns int rows. The name is passed exactly as given, with no
        /// trimming or case change here.
        /// </summary>
        public ObjectResult<Nullable<int>> dbo_spCountryIDSelectByName(string countryName)
        {
            var countryNameParameter = countryName != null ?
                new ObjectParameter("CountryName", countryName) :
                new ObjectParameter("CountryName", typeof(string));

            return this.ExecuteFunction<Nullable<int>>("dbo_spCountryIDSelectByName", countryNameParameter);
        }

        /// <summary>
        /// One int key. The rows come back as dbo_spVINModelSelectByVINModelID_Result objects.
        /// </summary>
        public ObjectResult<dbo_spVINModelSelectByVINModelID_Result> dbo_spVINModelSelectByVINModelID(Nullable<int> vINModelID)
        {
            var vINModelIDParameter = vINModelID.HasValue ?
                new ObjectParameter("VINModelID", vINModelID) :
                new ObjectParameter("VINModelID", typeof(int));

            return this.ExecuteFunction<dbo_spVINModelSelectByVINModelID_Result>("dbo_spVINModelSelectByVINModelID", vINModelIDParameter);
        }

        /// <summary>
        /// The string vINModel comes first, then manufacturerID. This is the reverse of the weight
        /// lookup, so positional arguments must follow each signature separately.
        /// </summary>
        public ObjectResult<dbo_spVINModelSelectByVINModelManufacturerID_Result> dbo_spVINModelSelectByVINModelManufacturerID(string vINModel, Nullable<int> manufacturerID)
        {
            var vINModelParameter = vINModel != null ?
                new ObjectParameter("VINModel", vINModel) :
                new ObjectParameter("VINModel", typeof(string));

            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));

            return this.ExecuteFunction<dbo_spVINModelSelectByVINModelManufacturerID_Result>("dbo_spVINModelSelectByVINModelManufacturerID", vINModelParameter, manufacturerIDParameter);
        }

        /// <summary>
        /// Takes vesselID, a voyage string and vehicleID, and returns int rows. For example, voyage
        /// "" with vesselID 4 sends an empty string rather than NULL for Voyage.
        /// </summary>
        public ObjectResult<Nullable<int>> dbo_spVehicleVesselVoyageXRefSelectUnconfirmedByVesselIDVoyageVehicleID(Nullable<int> vesselID, string voyage, Nullable<int> vehicleID)
        {
            var vesselIDParameter = vesselID.HasValue ?
                new ObjectParameter("VesselID", vesselID) :
                new ObjectParameter("VesselID", typeof(int));

            var voyageParameter = voyage != null ?
                new ObjectParameter("Voyage", voyage) :
                new ObjectParameter("Voyage", typeof(string));

            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));

            return this.ExecuteFunction<Nullable<int>>("dbo_spVehicleVesselVoyageXRefSelectUnconfirmedByVesselIDVoyageVehicleID", vesselIDParameter, voyageParameter, vehicleIDParameter);
        }

        /// <summary>
        /// Sends the cross-reference ID, a confirmation event ID and a status ID as three ints. The
        /// procedure runs when this method is called, not when the int result is enumerated.
        /// </summary>
        public ObjectResult<Nullable<int>> dbo_spVehicleVesselVoyageXRefUpdateConfirmationVehicleEventID(Nullable<int> vehicleVesselVoyageXRefID, Nullable<int> confirmationVehicleEventID, Nullable<int> statusID)
        {
            var vehicleVesselVoyageXRefIDParameter = vehicleVesselVoyageXRefID.HasValue ?
                new ObjectParameter("VehicleVesselVoyageXRefID", vehicleVesselVoyageXRefID) :
                new ObjectParameter("VehicleVesselVoyageXRefID", typeof(int));

            var confirmationVehicleEventIDParameter = confirmationVehicleEventID.HasValue ?
                new ObjectParameter("ConfirmationVehicleEventID", confirmationVehicleEventID) :
                new ObjectParameter("ConfirmationVehicleEventID", typeof(int));

            var statusIDParameter = statusID.HasValue ?
                new ObjectParameter("StatusID", statusID) :
                new ObjectParameter("StatusID", typeof(int));

            return this.ExecuteFunction<Nullable<int>>("dbo_spVehicleVesselVoyageXRefUpdateConfirmationVehicleEventID", vehicleVesselVoyageXRefIDParameter, confirmationVehicleEventIDParameter, statusIDParameter);
        }

        /// <summary>
        /// Fetches rows keyed only by the vIN string, passed through unchanged with no length or
        /// format check in this method.
        /// </summary>
        public ObjectResult<spLoadHistory_Result> spLoadHistory(string vIN)
        {
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));

            return this.ExecuteFunction<spLoadHistory_Result>("spLoadHistory", vINParameter);
        }

        /// <summary>
        /// Parameterless; returns dbo_spFetchUnstagedVINLevelRouteDetail_Result rows.
        /// </summary>
        public ObjectResult<dbo_spFetchUnstagedVINLevelRouteDetail_Result> dbo_spFetchUnstagedVINLevelRouteDetail()
        {
            return this.ExecuteFunction<dbo_spFetchUnstagedVINLevelRouteDetail_Result>("dbo_spFetchUnstagedVINLevelRouteDetail");
        }

        /// <summary>
        /// Sends vehicleID and wholeVIN. The string is not validated here, so any length or content
        /// is forwarded as is.
        /// </summary>
        public ObjectResult<Nullable<int>> spVehicleUpdateWholeVIN(Nullable<int> vehicleID, string wholeVIN)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));

            var wholeVINParameter = wholeVIN != null ?
                new ObjectParameter("WholeVIN", wholeVIN) :
                new ObjectParameter("WholeVIN", typeof(string));

            return this.ExecuteFunction<Nullable<int>>("spVehicleUpdateWholeVIN", vehicleIDParameter, wholeVINParameter);
        }

        /// <summary>
        /// Inserts a bill rate from seven arguments: two location IDs, a decimal rate, a begin
        /// date, acuityItemID, a batch type ID and a currency ID. The rate is sent as a decimal
        /// with no rounding here; 12.345m goes as 12.345.
        /// </summary>
        public ObjectResult<Nullable<int>> spAccountingTransportationBillRateInsert(Nullable<int> originLocationID, Nullable<int> destinationLocationID, Nullable<decimal> rate, Nullable<System.DateTime> beginDate, string acuityItemID, Nullable<int> accountingTransactionBatchTypeID, Nullable<int> currencyID)
        {
            var originLocationIDParameter = originLocationID.HasValue ?
                new ObjectParameter("OriginLocationID", originLocationID) :
                new ObjectParameter("OriginLocationID", typeof(int));

            var destinationLocationIDParameter = destinationLocationID.HasValue ?
                new ObjectParameter("DestinationLocationID", destinationLocationID) :
                new ObjectParameter("DestinationLocationID", typeof(int));

            var rateParameter = rate.HasValue ?
                new ObjectParameter("Rate", rate) :
                new ObjectParameter("Rate", typeof(decimal));

            var beginDateParameter = beginDate.HasValue ?
                new ObjectParameter("BeginDate", beginDate) :
                new ObjectParameter("BeginDate", typeof(System.DateTime));

            var acuityItemIDParameter = acuityItemID != null ?
                new ObjectParameter("AcuityItemID", acuityItemID) :
                new ObjectParameter("AcuityItemID", typeof(string));

            var accountingTransactionBatchTypeIDParameter = accountingTransactionBatchTypeID.HasValue ?
                new ObjectParameter("AccountingTransactionBatchTypeID", accountingTransactionBatchTypeID) :
                new ObjectParameter("AccountingTransactionBatchTypeID", typeof(int));

            var currencyIDParameter = currencyID.HasValue ?
                new ObjectParameter("CurrencyID", currencyID) :
                new ObjectParameter("CurrencyID", typeof(int));

            return this.ExecuteFunction<Nullable<int>>("spAccountingTransportationBillRateInsert", originLocationIDParameter, destinationLocationIDParameter, rateParameter, beginDateParameter, acuityItemIDParameter, accountingTransactionBatchTypeIDParameter, currencyIDParameter);
        }

        /// <summary>
        /// One int key. The rows come back as spVesselVoyageSelectByVesselVoyageID_Result objects.
        /// </summary>
        public ObjectResult<spVesselVoyageSelectByVesselVoyageID_Result> spVesselVoyageSelectByVesselVoyageID(Nullable<int> vesselVoyageID)
        {
            var vesselVoyageIDParameter = vesselVoyageID.HasValue ?
                new ObjectParameter("VesselVoyageID", vesselVoyageID) :
                new ObjectParameter("VesselVoyageID", typeof(int));

            return this.ExecuteFunction<spVesselVoyageSelectByVesselVoyageID_Result>("spVesselVoyageSelectByVesselVoyageID", vesselVoyageIDParameter);
        }

        /// <summary>
        /// Returns int rows for a vehicleID. An element is null when the selected column is NULL.
        /// </summary>
        public ObjectResult<Nullable<int>> spVehicleLocationSelectCurrentByVehicleID(Nullable<int> vehicleID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));

            return this.ExecuteFunction<Nullable<int>>("spVehicleLocationSelectCurrentByVehicleID", vehicleIDParameter);
        }

        /// <summary>
        /// Fetches claim subrogation rows by customerID. Null becomes a typed NULL int.
        /// </summary>
        public ObjectResult<spClaimSubrogationFetchByCustomerID_Result> spClaimSubrogationFetchByCustomerID(Nullable<int> customerID)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));

            return this.ExecuteFunction<spClaimSubrogationFetchByCustomerID_Result>("spClaimSubrogationFetchByCustomerID", customerIDParameter);
        }

        /// <summary>
        /// Fetches by claimSubrogationID and returns spClaimSubrogationFetchByID_Result rows.
        /// </summary>
        public ObjectResult<spClaimSubrogationFetchByID_Result> spClaimSubrogationFetchByID(Nullable<int> claimSubrogationID)
        {
            var claimSubrogationIDParameter = claimSubrogationID.HasValue ?
                new ObjectParameter("ClaimSubrogationID", claimSubrogationID) :
                new ObjectParameter("ClaimSubrogationID", typeof(int));

            return this.ExecuteFunction<spClaimSubrogationFetchByID_Result>("spClaimSubrogationFetchByID", claimSubrogationIDParameter);
        }

        /// <summary>
        /// Inserts from customerID plus six strings: name, two address lines, city, state and zip.
        /// Each string follows the rule that only null becomes NULL. The method returns the
        /// procedure's int column.
        /// </summary>
        public ObjectResult<Nullable<int>> spClaimSubrogationInsert(Nullable<int> customerID, string name, string address1, string address2, string city, string state, string zip)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));

            var nameParameter = name != null ?
                new ObjectParameter("Name", name) :
                new ObjectParameter("Name", typeof(string));

            var address1Parameter = address1 != null ?
                new ObjectParameter("Address1", address1) :
                new ObjectParameter("Address1", typeof(string));

            var address2Parameter = address2 != null ?
                new ObjectParameter("Address2", address2) :
                new ObjectParameter("Address2", typeof(string));

            var cityParameter = city != null ?
                new ObjectParameter("City", city) :
                new ObjectParameter("City", typeof(string));

            var stateParameter = state != null ?
                new ObjectParameter("State", state) :
                new ObjectParameter("State", typeof(string));

            var zipParameter = zip != null ?
                new ObjectParameter("Zip", zip) :
                new ObjectParameter("Zip", typeof(string));

            return this.ExecuteFunction<Nullable<int>>("spClaimSubrogationInsert", customerIDParameter, nameParameter, address1Parameter, address2Parameter, cityParameter, stateParameter, zipParameter);
        }

        /// <summary>
        /// Takes the insert's seven fields, with claimSubrogationID added first and the
        /// Nullable&lt;bool&gt; active added last. A null active is sent as a typed NULL bool, not
        /// as false.
        /// </summary>
        public ObjectResult<Nullable<int>> spClaimSubrogationUpdate(Nullable<int> claimSubrogationID, Nullable<int> customerID, string name, string address1, string address2, string city, string state, string zip, Nullable<bool> active)
        {
            var claimSubrogationIDParameter = claimSubrogationID.HasValue ?
                new ObjectParameter("ClaimSubrogationID", claimSubrogationID) :
                new ObjectParameter("ClaimSubrogationID", typeof(int));

            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));

            var nameParameter = name != null ?
                new ObjectParameter("Name", name) :
                new ObjectParameter("Name", typeof(string));

            var address1Parameter = address1 != null ?
                new ObjectParameter("Address1", address1) :
                new ObjectParameter("Address1", typeof(string));

            var address2Parameter = address2 != null ?
                new ObjectParameter("Address2", address2) :
                new ObjectParameter("Address2", typeof(string));

            var cityParameter = city != null ?
                new ObjectParameter("City", city) :
                new ObjectParameter("City", typeof(string));

            var stateParameter = state != null ?
                new ObjectParameter("State", state) :
                new ObjectParameter("State", typeof(string));

            var zipParameter = zip != null ?
                new ObjectParameter("Zip", zip) :
                new ObjectParameter("Zip", typeof(string));

            var activeParameter = active.HasValue ?
                new ObjectParameter("Active", active) :
                new ObjectParameter("Active", typeof(bool));

            return this.ExecuteFunction<Nullable<int>>("spClaimSubrogationUpdate", claimSubrogationIDParameter, customerIDParameter, nameParameter, address1Parameter, address2Parameter, cityParameter, stateParameter, zipParameter, activeParameter);
        }

        /// <summary>
        /// Parameterless; returns spAccountingTransportationBillRateAcuityItemFetchAll_Result rows.
        /// </summary>
        public ObjectResult<spAccountingTransportationBillRateAcuityItemFetchAll_Result> spAccountingTransportationBillRateAcuityItemFetchAll()
        {
            return this.ExecuteFunction<spAccountingTransportationBillRateAcuityItemFetchAll_Result>("spAccountingTransportationBillRateAcuityItemFetchAll");
        }

        /// <summary>
        /// Parameterless; returns spAccountingTransportationBillRateBatchTypeFetchAll_Result rows.
        /// </summary>
        public ObjectResult<spAccountingTransportationBillRateBatchTypeFetchAll_Result> spAccountingTransportationBillRateBatchTypeFetchAll()
        {
            return this.ExecuteFunction<spAccountingTransportationBillRateBatchTypeFetchAll_Result>("spAccountingTransportationBillRateBatchTypeFetchAll");
        }

        /// <summary>
        /// Sends six arguments. ignoreEndDate and endDate are built independently, so for example
        /// ignoreEndDate true with a real endDate sends both values. How they combine is left to
        /// the procedure.
        /// </summary>
        public ObjectResult<spAccountingTransportationBillRateSelectByOriginLocIDByDestLocIDByUserID_Result> spAccountingTransportationBillRateSelectByOriginLocIDByDestLocIDByUserID(Nullable<int> originLocationId, Nullable<int> destLocationId, Nullable<bool> ignoreEndDate, Nullable<System.DateTime> endDate, Nullable<int> batchTypeId, Nullable<int> userId)
        {
            var originLocationIdParameter = originLocationId.HasValue ?
                new ObjectParameter("OriginLocationId", originLocationId) :
                new ObjectParameter("OriginLocationId", typeof(int));

            var destLocationIdParameter = destLocationId.HasValue ?
                new ObjectParameter("DestLocationId", destLocationId) :
                new ObjectParameter("DestLocationId", typeof(int));

            var ignoreEndDateParameter = ignoreEndDate.HasValue ?
                new ObjectParameter("IgnoreEndDate", ignoreEndDate) :
                new ObjectParameter("IgnoreEndDate", typeof(bool));

            var endDateParameter = endDate.HasValue ?
                new ObjectParameter("EndDate", endDate) :
                new ObjectParameter("EndDate", typeof(System.DateTime));

            var batchTypeIdParameter = batchTypeId.HasValue ?
                new ObjectParameter("BatchTypeId", batchTypeId) :
                new ObjectParameter("BatchTypeId", typeof(int));

            var userIdParameter = userId.HasValue ?
                new ObjectParameter("UserId", userId) :
                new ObjectParameter("UserId", typeof(int));

            return this.ExecuteFunction<spAccountingTransportationBillRateSelectByOriginLocIDByDestLocIDByUserID_Result>("spAccountingTransportationBillRateSelectByOriginLocIDByDestLocIDByUserID", originLocationIdParameter, destLocationIdParameter, ignoreEndDateParameter, endDateParameter, batchTypeIdParameter, userIdParameter);
        }

        /// <summary>
        /// Sends a bill-rate ID and an end date. A null endDate is forwarded as a typed NULL
        /// DateTime, not as DateTime.MinValue.
        /// </summary>
        public ObjectResult<Nullable<int>> spAccountingTransportationBillRateUpdateEndDateByBillRateID(Nullable<int> accountingTransportationBillRateID, Nullable<System.DateTime> endDate)
        {
            var accountingTransportationBillRateIDParameter = accountingTransportationBillRateID.HasValue ?
                new ObjectParameter("AccountingTransportationBillRateID", accountingTransportationBillRateID) :
                new ObjectParameter("AccountingTransportationBillRateID", typeof(int));

            var endDateParameter = endDate.HasValue ?
                new ObjectParameter("EndDate", endDate) :
                new ObjectParameter("EndDate", typeof(System.DateTime));

            return this.ExecuteFunction<Nullable<int>>("spAccountingTransportationBillRateUpdateEndDateByBillRateID", accountingTransportationBillRateIDParameter, endDateParameter);
        }

        /// <summary>
        /// Returns int rows for an origin and destination pair. A caller reading a single number
        /// must take it from the sequence, which may be empty or hold a null element.
        /// </summary>
        public ObjectResult<Nullable<int>> spAccountingTransportationBillRateCountActiveSelectByOriginLocIDByDestLocID(Nullable<int> originLocationId, Nullable<int> destinationLocationId)
        {
            var originLocationIdParameter = originLocationId.HasValue ?
                new ObjectParameter("OriginLocationId", originLocationId) :
                new ObjectParameter("OriginLocationId", typeof(int));

            var destinationLocationIdParameter = destinationLocationId.HasValue ?
                new ObjectParameter("DestinationLocationId", destinationLocationId) :
                new ObjectParameter("DestinationLocationId", typeof(int));

            return this.ExecuteFunction<Nullable<int>>("spAccountingTransportationBillRateCountActiveSelectByOriginLocIDByDestLocID", originLocationIdParameter, destinationLocationIdParameter);
        }

        /// <summary>
        /// One int key. The rows come back as
        /// spAccountingTransportationBillRateSelectByBillRateID_Result objects.
        /// </summary>
        public ObjectResult<spAccountingTransportationBillRateSelectByBillRateID_Result> spAccountingTransportationBillRateSelectByBillRateID(Nullable<int> accountingTransportationBillRateID)
        {
            var accountingTransportationBillRateIDParameter = accountingTransportationBillRateID.HasValue ?
                new ObjectParameter("AccountingTransportationBillRateID", accountingTransportationBillRateID) :
                new ObjectParameter("AccountingTransportationBillRateID", typeof(int));

            return this.ExecuteFunction<spAccountingTransportationBillRateSelectByBillRateID_Result>("spAccountingTransportationBillRateSelectByBillRateID", accountingTransportationBillRateIDParameter);
        }

        /// <summary>
        /// Sends vesselVoyageId and destLocationId as two ints. The procedure runs during this
        /// call, and the int result is whatever it selects.
        /// </summary>
        public ObjectResult<Nullable<int>> spVesselVoyageUpdateDestinationIDByVesselVoyageID(Nullable<int> vesselVoyageId, Nullable<int> destLocationId)
        {
            var vesselVoyageIdParameter = vesselVoyageId.HasValue ?
                new ObjectParameter("VesselVoyageId", vesselVoyageId) :
                new ObjectParameter("VesselVoyageId", typeof(int));

            var destLocationIdParameter = destLocationId.HasValue ?
                new ObjectParameter("DestLocationId", destLocationId) :
                new ObjectParameter("DestLocationId", typeof(int));

            return this.ExecuteFunction<Nullable<int>>("spVesselVoyageUpdateDestinationIDByVesselVoyageID", vesselVoyageIdParameter, destLocationIdParameter);
        }

        /// <summary>
        /// Sends vesselVoyageID and a bookingNumber string. The result rows carry whatever the
        /// procedure reports for that pair; this method draws no conclusion from them.
        /// </summary>
        public ObjectResult<spVesselVoyageBookingNumberDuplicateCheckSelectByVesselVoyageIDByBookingNumber_Result> spVesselVoyageBookingNumberDuplicateCheckSelectByVesselVoyageIDByBookingNumber(Nullable<int> vesselVoyageID, string bookingNumber)
        {
            var vesselVoyageIDParameter = vesselVoyageID.HasValue ?
                new ObjectParameter("VesselVoyageID", vesselVoyageID) :
                new ObjectParameter("VesselVoyageID", typeof(int));

            var bookingNumberParameter = bookingNumber != null ?
                new ObjectParameter("BookingNumber", bookingNumber) :
                new ObjectParameter("BookingNumber", typeof(string));

            return this.ExecuteFunction<spVesselVoyageBookingNumberDuplicateCheckSelectByVesselVoyageIDByBookingNumber_Result>("spVesselVoyageBookingNumberDuplicateCheckSelectByVesselVoyageIDByBookingNumber", vesselVoyageIDParameter, bookingNumberParameter);
        }

        /// <summary>
        /// Takes four filters, with a Nullable&lt;bool&gt; melsabexOnly in third place. Null, true
        /// and false reach the procedure as three distinct inputs.
        /// </summary>
        public ObjectResult<spRPTOperationsLocationSummary_Result> spRPTOperationsLocationSummary(Nullable<int> userID, Nullable<int> locationTypeID, Nullable<bool> melsabexOnly, Nullable<int> customerID)
        {
            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));

            var locationTypeIDParameter = locationTypeID.HasValue ?
                new ObjectParameter("LocationTypeID", locationTypeID) :
                new ObjectParameter("LocationTypeID", typeof(int));

            var melsabexOnlyParameter = melsabexOnly.HasValue ?
                new ObjectParameter("MelsabexOnly", melsabexOnly) :
                new ObjectParameter("MelsabexOnly", typeof(bool));

            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));

            return this.ExecuteFunction<spRPTOperationsLocationSummary_Result>("spRPTOperationsLocationSummary", userIDParameter, locationTypeIDParameter, melsabexOnlyParameter, customerIDParameter);
        }

        /// <summary>
        /// Inserts a payment record from 18 arguments that mix ints, strings, three dates before
        /// the status string, a settlement date, and a decimal amountPaid. Each is built with the
        /// same null rule and sent in signature order. The method returns the procedure's int
        /// column.
        /// </summary>
        public ObjectResult<Nullable<int>> dbo_spAccountingFCAPaymentInsert(Nullable<int> eDIImportFCAPaymentID, Nullable<int> vehicleID, string wholeVin, string freightBillNumber, Nullable<System.DateTime> processDate, Nullable<System.DateTime> dueDate, Nullable<System.DateTime> billDate, string type, string modeService, string modeServiceDescription, Nullable<int> storageDays, string storageFiscalPeriod, string status, Nullable<System.DateTime> settlementDate, Nullable<decimal> amountPaid, string currency, string fCAInvoiceNumber, string checkNumber)
        {
            var eDIImportFCAPaymentIDParameter = eDIImportFCAPaymentID.HasValue ?
                new ObjectParameter("EDIImportFCAPaymentID", eDIImportFCAPaymentID) :
                new ObjectParameter("EDIImportFCAPaymentID", typeof(int));

            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));

            // wholeVin and the freight bill number are strings, so an empty value is sent as ""
            // rather than NULL.
            var wholeVinParameter = wholeVin != null ?
                new ObjectParameter("WholeVin", wholeVin) :
                new ObjectParameter("WholeVin", typeof(string));

            var freightBillNumberParameter = freightBillNumber != null ?
                new ObjectParameter("FreightBillNumber", freightBillNumber) :
                new ObjectParameter("FreightBillNumber", typeof(string));

            var processDateParameter = processDate.HasValue ?
                new ObjectParameter("ProcessDate", processDate) :
                new ObjectParameter("ProcessDate", typeof(System.DateTime));

            var dueDateParameter = dueDate.HasValue ?
                new ObjectParameter("DueDate", dueDate) :
                new ObjectParameter("DueDate", typeof(System.DateTime));

            var billDateParameter = billDate.HasValue ?
                new ObjectParameter("BillDate", billDate) :
                new ObjectParameter("BillDate", typeof(System.DateTime));

            var typeParameter = type != null ?
                new ObjectParameter("Type", type) :
                new ObjectParameter("Type", typeof(string));

            var modeServiceParameter = modeService != null ?
                new ObjectParameter("ModeService", modeService) :
                new ObjectParameter("ModeService", typeof(string));

            var modeServiceDescriptionParameter = modeServiceDescription != null ?
                new ObjectParameter("ModeServiceDescription", modeServiceDescription) :
                new ObjectParameter("ModeServiceDescription", typeof(string));

            var storageDaysParameter = storageDays.HasValue ?
                new ObjectParameter("StorageDays", storageDays) :
                new ObjectParameter("StorageDays", typeof(int));

            var storageFiscalPeriodParameter = storageFiscalPeriod != null ?
                new ObjectParameter("StorageFiscalPeriod", storageFiscalPeriod) :
                new ObjectParameter("StorageFiscalPeriod", typeof(string));

            var statusParameter = status != null ?
                new ObjectParameter("Status", status) :
                new ObjectParameter("Status", typeof(string));

            var settlementDateParameter = settlementDate.HasValue ?
                new ObjectParameter("SettlementDate", settlementDate) :
                new ObjectParameter("SettlementDate", typeof(System.DateTime));

            // amountPaid goes as a decimal with no rounding here. currency is a separate string
            // and is not checked against the amount.
            var amountPaidParameter = amountPaid.HasValue ?
                new ObjectParameter("AmountPaid", amountPaid) :
                new ObjectParameter("AmountPaid", typeof(decimal));

            var currencyParameter = currency != null ?
                new ObjectParameter("Currency", currency) :
                new ObjectParameter("Currency", typeof(string));

            var fCAInvoiceNumberParameter = fCAInvoiceNumber != null ?
                new ObjectParameter("FCAInvoiceNumber", fCAInvoiceNumber) :
                new ObjectParameter("FCAInvoiceNumber", typeof(string));

            var checkNumberParameter = checkNumber != null ?
                new ObjectParameter("CheckNumber", checkNumber) :
                new ObjectParameter("CheckNumber", typeof(string));

            return this.ExecuteFunction<Nullable<int>>("dbo_spAccountingFCAPaymentInsert", eDIImportFCAPaymentIDParameter, vehicleIDParameter, wholeVinParameter, freightBillNumberParameter, processDateParameter, dueDateParameter, billDateParameter, typeParameter, modeServiceParameter, modeServiceDescriptionParameter, storageDaysParameter, storageFiscalPeriodParameter, statusParameter, settlementDateParameter, amountPaidParameter, currencyParameter, fCAInvoiceNumberParameter, checkNumberParameter);
        }

        /// <summary>
        /// Sends vehicleID, an ETA date, a location ID and the creating user, and returns
        /// Nullable&lt;decimal&gt;. The third parameter is named Locationid, with a lowercase i,
        /// matching the argument name used here.
        /// </summary>
        public ObjectResult<Nullable<decimal>> spVehicleETAUpdateInsert(Nullable<int> vehicleID, Nullable<System.DateTime> eta, Nullable<int> locationid, Nullable<int> createdByUserID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));

            var etaParameter = eta.HasValue ?
                new ObjectParameter("Eta", eta) :
                new ObjectParameter("Eta", typeof(System.DateTime));

            var locationidParameter = locationid.HasValue ?
                new ObjectParameter("Locationid", locationid) :
                new ObjectParameter("Locationid", typeof(int));

            var createdByUserIDParameter = createdByUserID.HasValue ?
                new ObjectParameter("CreatedByUserID", createdByUserID) :
                new ObjectParameter("CreatedByUserID", typeof(int));

            return this.ExecuteFunction<Nullable<decimal>>("spVehicleETAUpdateInsert", vehicleIDParameter, etaParameter, locationidParameter, createdByUserIDParameter);
        }

        /// <summary>
        /// Sends vehicleID, transportationName1 and customerID, and returns int rows. The name
        /// string is passed as given.
        /// </summary>
        public ObjectResult<Nullable<int>> dbo_spLoadVehicleSelectByVehicleIDName(Nullable<int> vehicleID, string transportationName1, Nullable<int> customerID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));

            var transportationName1Parameter = transportationName1 != null ?
                new ObjectParameter("TransportationName1", transportationName1) :
                new ObjectParameter("TransportationName1", typeof(string));

            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));

            return this.ExecuteFunction<Nullable<int>>("dbo_spLoadVehicleSelectByVehicleIDName", vehicleIDParameter, transportationName1Parameter, customerIDParameter);
        }

        /// <summary>
        /// Sends two int IDs in signature order: vehicleEventID, then accountingEventID. Returns
        /// int rows.
        /// </summary>
        public ObjectResult<Nullable<int>> dbo_spVehicleEventUpdateAccountingEventID(Nullable<int> vehicleEventID, Nullable<int> accountingEventID)
        {
            var vehicleEventIDParameter = vehicleEventID.HasValue ?
                new ObjectParameter("VehicleEventID", vehicleEventID) :
                new ObjectParameter("VehicleEventID", typeof(int));

            var accountingEventIDParameter = accountingEventID.HasValue ?
                new ObjectParameter("AccountingEventID", accountingEventID) :
                new ObjectParameter("AccountingEventID", typeof(int));

            return this.ExecuteFunction<Nullable<int>>("dbo_spVehicleEventUpdateAccountingEventID", vehicleEventIDParameter, accountingEventIDParameter);
        }

        /// <summary>
        /// Two int keys, locationID then manufacturerID, each typed NULL when absent.
        /// </summary>
        public ObjectResult<dbo_spDealerLocationSelectByLocationIDManufacturerID_Result> dbo_spDealerLocationSelectByLocationIDManufacturerID(Nullable<int> locationID, Nullable<int> manufacturerID)
        {
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));

            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));

            return this.ExecuteFunction<dbo_spDealerLocationSelectByLocationIDManufacturerID_Result>("dbo_spDealerLocationSelectByLocationIDManufacturerID", locationIDParameter, manufacturerIDParameter);
        }

        /// <summary>
        /// Runs dbo_spVehicleWorkOrderDelete with a work order ID and userID. It returns result
        /// rows rather than an int, and the delete runs when this method is called.
        /// </summary>
        public ObjectResult<dbo_spVehicleWorkOrderDelete_Result> dbo_spVehicleWorkOrderDelete(Nullable<int> vehicleWorkOrderID, Nullable<int> userID)
        {
            var vehicleWorkOrderIDParameter = vehicleWorkOrderID.HasValue ?
                new ObjectParameter("VehicleWorkOrderID", vehicleWorkOrderID) :
                new ObjectParameter("VehicleWorkOrderID", typeof(int));

            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));

            return this.ExecuteFunction<dbo_spVehicleWorkOrderDelete_Result>("dbo_spVehicleWorkOrderDelete", vehicleWorkOrderIDParameter, userIDParameter);
        }

        /// <summary>
        /// Takes four int filters and two strings. The vehicles string is passed through unchanged,
        /// so whatever format it uses to carry values is parsed only by the procedure.
        /// </summary>
        public ObjectResult<dbo_spVehicleWorkOrderItemSelectByCriteria_Result> dbo_spVehicleWorkOrderItemSelectByCriteria(Nullable<int> locationID, Nullable<int> manufacturerID, Nullable<int> customerOptionID, Nullable<int> optionActionID, string inspector, string vehicles)
        {
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));

            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));

            var customerOptionIDParameter = customerOptionID.HasValue ?
                new ObjectParameter("CustomerOptionID", customerOptionID) :
                new ObjectParameter("CustomerOptionID", typeof(int));

            var optionActionIDParameter = optionActionID.HasValue ?
                new ObjectParameter("OptionActionID", optionActionID) :
                new ObjectParameter("OptionActionID", typeof(int));

            var inspectorParameter = inspector != null ?
                new ObjectParameter("Inspector", inspector) :
                new ObjectParameter("Inspector", typeof(string));

            var vehiclesParameter = vehicles != null ?
                new ObjectParameter("Vehicles", vehicles) :
                new ObjectParameter("Vehicles", typeof(string));

            return this.ExecuteFunction<dbo_spVehicleWorkOrderItemSelectByCriteria_Result>("dbo_spVehicleWorkOrderItemSelectByCriteria", locationIDParameter, manufacturerIDParameter, customerOptionIDParameter, optionActionIDParameter, inspectorParameter, vehiclesParameter);
        }

        /// <summary>
        /// Pairs a locationID with a locationCode string; either can be sent as NULL independently
        /// of the other.
        /// </summary>
        public ObjectResult<dbo_spCustomerOptionSelectByLocationID_Result> dbo_spCustomerOptionSelectByLocationID(Nullable<int> locationID, string locationCode)
        {
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));

            var locationCodeParameter = locationCode != null ?
                new ObjectParameter("LocationCode", locationCode) :
                new ObjectParameter("LocationCode", typeof(string));

            return this.ExecuteFunction<dbo_spCustomerOptionSelectByLocationID_Result>("dbo_spCustomerOptionSelectByLocationID", locationIDParameter, locationCodeParameter);
        }

        /// <summary>
        /// One int key, customerID. The rows come back as
        /// spVINModelGroupNameFetchAllByCustomerID_Result objects.
        /// </summary>
        public ObjectResult<spVINModelGroupNameFetchAllByCustomerID_Result> spVINModelGroupNameFetchAllByCustomerID(Nullable<int> customerID)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));

            return this.ExecuteFunction<spVINModelGroupNameFetchAllByCustomerID_Result>("spVINModelGroupNameFetchAllByCustomerID", customerIDParameter);
        }

        /// <summary>
        /// Sends a VIN, origin and destination location IDs, and an event date. The rows come back
        /// as dbo_spDriveAwayFindDuplicateRecord_Result objects, and any duplicate decision is made
        /// by reading them.
        /// </summary>
        public ObjectResult<dbo_spDriveAwayFindDuplicateRecord_Result> dbo_spDriveAwayFindDuplicateRecord(string vIN, Nullable<int> originLocationID, Nullable<int> destinationLocationID, Nullable<System.DateTime> eventDate)
        {
            var vINParameter = vIN != null ?
                new ObjectParameter("VIN", vIN) :
                new ObjectParameter("VIN", typeof(string));

            var originLocationIDParameter = originLocationID.HasValue ?
                new ObjectParameter("OriginLocationID", originLocationID) :
                new ObjectParameter("OriginLocationID", typeof(int));

            var destinationLocationIDParameter = destinationLocationID.HasValue ?
                new ObjectParameter("DestinationLocationID", destinationLocationID) :
                new ObjectParameter("DestinationLocationID", typeof(int));

            var eventDateParameter = eventDate.HasValue ?
                new ObjectParameter("EventDate", eventDate) :
                new ObjectParameter("EventDate", typeof(System.DateTime));

            return this.ExecuteFunction<dbo_spDriveAwayFindDuplicateRecord_Result>("dbo_spDriveAwayFindDuplicateRecord", vINParameter, originLocationIDParameter, destinationLocationIDParameter, eventDateParameter);
        }

        /// <summary>
        /// Fetches by customerID and returns spCustomerCarrierFetchCoalesceAllByCustomerID_Result
        /// rows.
        /// </summary>
        public ObjectResult<spCustomerCarrierFetchCoalesceAllByCustomerID_Result> spCustomerCarrierFetchCoalesceAllByCustomerID(Nullable<int> customerID)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));

            return this.ExecuteFunction<spCustomerCarrierFetchCoalesceAllByCustomerID_Result>("spCustomerCarrierFetchCoalesceAllByCustomerID", customerIDParameter);
        }

        /// <summary>
        /// Sends a start date, an end date and an int period. This method does not check that start
        /// precedes end; for example, reversed dates are forwarded as given.
        /// </summary>
        public ObjectResult<dbo_spSelrozoDeMexicoTripStartReport_Result> dbo_spSelrozoDeMexicoTripStartReport(Nullable<System.DateTime> startDate, Nullable<System.DateTime> endDate, Nullable<int> period)
        {
            var startDateParameter = startDate.HasValue ?
                new ObjectParameter("StartDate", startDate) :
                new ObjectParameter("StartDate", typeof(System.DateTime));

            var endDateParameter = endDate.HasValue ?
                new ObjectParameter("EndDate", endDate) :
                new ObjectParameter("EndDate", typeof(System.DateTime));

            var periodParameter = period.HasValue ?
                new ObjectParameter("Period", period) :
                new ObjectParameter("Period", typeof(int));

            return this.ExecuteFunction<dbo_spSelrozoDeMexicoTripStartReport_Result>("dbo_spSelrozoDeMexicoTripStartReport", startDateParameter, endDateParameter, periodParameter);
        }

        /// <summary>
        /// One int key, userID. The rows come back as
        /// dbo_spSelrozoDeMexicoTripstartReportSelectLocations_Result objects.
        /// </summary>
        public ObjectResult<dbo_spSelrozoDeMexicoTripstartReportSelectLocations_Result> dbo_spSelrozoDeMexicoTripstartReportSelectLocations(Nullable<int> userID)
        {
            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));

            return this.ExecuteFunction<dbo_spSelrozoDeMexicoTripstartReportSelectLocations_Result>("dbo_spSelrozoDeMexicoTripstartReportSelectLocations", userIDParameter);
        }

        /// <summary>
        /// Takes five int filters ending with age. A null age sends a typed NULL int rather than
        /// zero.
        /// </summary>
        public ObjectResult<spRPTYardAgingDetail_Result> spRPTYardAgingDetail(Nullable<int> locationID, Nullable<int> manufacturerID, Nullable<int> customerID, Nullable<int> userID, Nullable<int> age)
        {
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));

            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));

            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));

            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));

            var ageParameter = age.HasValue ?
                new ObjectParameter("Age", age) :
                new ObjectParameter("Age", typeof(int));

            return this.ExecuteFunction<spRPTYardAgingDetail_Result>("spRPTYardAgingDetail", locationIDParameter, manufacturerIDParameter, customerIDParameter, userIDParameter, ageParameter);
        }

        /// <summary>
        /// manufacturerIDs is a single string that carries several IDs. It passes through
        /// unchanged, so its format is whatever the procedure parses.
        /// </summary>
        public ObjectResult<spRPTYardAgingSummary_Result> spRPTYardAgingSummary(Nullable<int> locationID, string manufacturerIDs, Nullable<int> customerID, Nullable<int> userID)
        {
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));

            var manufacturerIDsParameter = manufacturerIDs != null ?
                new ObjectParameter("ManufacturerIDs", manufacturerIDs) :
                new ObjectParameter("ManufacturerIDs", typeof(string));

            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));

            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));

            return this.ExecuteFunction<spRPTYardAgingSummary_Result>("spRPTYardAgingSummary", locationIDParameter, manufacturerIDsParameter, customerIDParameter, userIDParameter);
        }

        /// <summary>
        /// One int key, customerID. The rows come back as spRPTRealTimeInTransitByCustomerID_Result
        /// objects.
        /// </summary>
        public ObjectResult<spRPTRealTimeInTransitByCustomerID_Result> spRPTRealTimeInTransitByCustomerID(Nullable<int> customerID)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));

            return this.ExecuteFunction<spRPTRealTimeInTransitByCustomerID_Result>("spRPTRealTimeInTransitByCustomerID", customerIDParameter);
        }

        /// <summary>
        /// Same four arguments, in the same order, as spRPTYardAgingSummary, including the
        /// manufacturerIDs string. Only the procedure name and the result type differ.
        /// </summary>
        public ObjectResult<spRPTYardAgingSummaryWeb_Result> spRPTYardAgingSummaryWeb(Nullable<int> locationID, string manufacturerIDs, Nullable<int> customerID, Nullable<int> userID)
        {
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));

            var manufacturerIDsParameter = manufacturerIDs != null ?
                new ObjectParameter("ManufacturerIDs", manufacturerIDs) :
                new ObjectParameter("ManufacturerIDs", typeof(string));

            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));

            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));

            return this.ExecuteFunction<spRPTYardAgingSummaryWeb_Result>("spRPTYardAgingSummaryWeb", locationIDParameter, manufacturerIDsParameter, customerIDParameter, userIDParameter);
        }

        /// <summary>
        /// Takes nine filters: three int IDs, a departure date range, a carrier ID, two strings and
        /// a customer ID. Each one is typed NULL independently when absent, and the range ends are
        /// not compared here.
        /// </summary>
        public ObjectResult<spRPTTruckInTransit_Result> spRPTTruckInTransit(Nullable<int> manufacturerID, Nullable<int> destinationLocationID, Nullable<int> originLocationID, Nullable<System.DateTime> departureRangeStart, Nullable<System.DateTime> departureRangeEnd, Nullable<int> carrierID, string invoiceNumber, string truckNumber, Nullable<int> customerID)
        {
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));

            var destinationLocationIDParameter = destinationLocationID.HasValue ?
                new ObjectParameter("DestinationLocationID", destinationLocationID) :
                new ObjectParameter("DestinationLocationID", typeof(int));

            var originLocationIDParameter = originLocationID.HasValue ?
                new ObjectParameter("OriginLocationID", originLocationID) :
                new ObjectParameter("OriginLocationID", typeof(int));

            var departureRangeStartParameter = departureRangeStart.HasValue ?
                new ObjectParameter("DepartureRangeStart", departureRangeStart) :
                new ObjectParameter("DepartureRangeStart", typeof(System.DateTime));

            var departureRangeEndParameter = departureRangeEnd.HasValue ?
                new ObjectParameter("DepartureRangeEnd", departureRangeEnd) :
                new ObjectParameter("DepartureRangeEnd", typeof(System.DateTime));

            var carrierIDParameter = carrierID.HasValue ?
                new ObjectParameter("CarrierID", carrierID) :
                new ObjectParameter("CarrierID", typeof(int));

            var invoiceNumberParameter = invoiceNumber != null ?
                new ObjectParameter("InvoiceNumber", invoiceNumber) :
                new ObjectParameter("InvoiceNumber", typeof(string));

            var truckNumberParameter = truckNumber != null ?
                new ObjectParameter("TruckNumber", truckNumber) :
                new ObjectParameter("TruckNumber", typeof(string));

            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));

            return this.ExecuteFunction<spRPTTruckInTransit_Result>("spRPTTruckInTransit", manufacturerIDParameter, destinationLocationIDParameter, originLocationIDParameter, departureRangeStartParameter, departureRangeEndParameter, carrierIDParameter, invoiceNumberParameter, truckNumberParameter, customerIDParameter);
        }

        /// <summary>
        /// One int key with the short name iD, sent as the parameter ID.
        /// </summary>
        public ObjectResult<spVehicleWorkOrderItemFetchByID_Result> spVehicleWorkOrderItemFetchByID(Nullable<int> iD)
        {
            var iDParameter = iD.HasValue ?
                new ObjectParameter("ID", iD) :
                new ObjectParameter("ID", typeof(int));

            return this.ExecuteFunction<spVehicleWorkOrderItemFetchByID_Result>("spVehicleWorkOrderItemFetchByID", iDParameter);
        }

        /// <summary>
        /// One int key, vehicleID. The rows come back as
        /// dbo_spVehicleHoldCodeCurrentByVehicleID_Result objects.
        /// </summary>
        public ObjectResult<dbo_spVehicleHoldCodeCurrentByVehicleID_Result> dbo_spVehicleHoldCodeCurrentByVehicleID(Nullable<int> vehicleID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));

            return this.ExecuteFunction<dbo_spVehicleHoldCodeCurrentByVehicleID_Result>("dbo_spVehicleHoldCodeCurrentByVehicleID", vehicleIDParameter);
        }

        /// <summary>
        /// Parameterless; returns dmgprev_spAreaFetchAll_Result rows.
        /// </summary>
        public ObjectResult<dmgprev_spAreaFetchAll_Result> dmgprev_spAreaFetchAll()
        {
            return this.ExecuteFunction<dmgprev_spAreaFetchAll_Result>("dmgprev_spAreaFetchAll");
        }

        /// <summary>
        /// Fetches one area by areaID, which is sent as a typed NULL int when absent.
        /// </summary>
        public ObjectResult<dmgprev_spAreaFetchByID_Result> dmgprev_spAreaFetchByID(Nullable<int> areaID)
        {
            var areaIDParameter = areaID.HasValue ?
                new ObjectParameter("AreaID", areaID) :
                new ObjectParameter("AreaID", typeof(int));

            return this.ExecuteFunction<dmgprev_spAreaFetchByID_Result>("dmgprev_spAreaFetchByID", areaIDParameter);
        }

        /// <summary>
        /// Inserts an area from four strings (area, name, shortName, side), an active flag, an end
        /// date, an end user and userID last. Returns Nullable&lt;decimal&gt;; for example, 8m
        /// converts to the int 8 with Convert.ToInt32.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dmgprev_spAreaInsert(string area, string name, string shortName, string side, Nullable<bool> active, Nullable<System.DateTime> endEffectiveDate, Nullable<int> endEffectiveUserID, Nullable<int> userID)
        {
            var areaParameter = area != null ?
                new ObjectParameter("Area", area) :
                new ObjectParameter("Area", typeof(string));

            var nameParameter = name != null ?
                new ObjectParameter("Name", name) :
                new ObjectParameter("Name", typeof(string));

            var shortNameParameter = shortName != null ?
                new ObjectParameter("ShortName", shortName) :
                new ObjectParameter("ShortName", typeof(string));

            var sideParameter = side != null ?
                new ObjectParameter("Side", side) :
                new ObjectParameter("Side", typeof(string));

            var activeParameter = active.HasValue ?
                new ObjectParameter("Active", active) :
                new ObjectParameter("Active", typeof(bool));

            var endEffectiveDateParameter = endEffectiveDate.HasValue ?
                new ObjectParameter("EndEffectiveDate", endEffectiveDate) :
                new ObjectParameter("EndEffectiveDate", typeof(System.DateTime));

            var endEffectiveUserIDParameter = endEffectiveUserID.HasValue ?
                new ObjectParameter("EndEffectiveUserID", endEffectiveUserID) :
                new ObjectParameter("EndEffectiveUserID", typeof(int));

            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));

            return this.ExecuteFunction<Nullable<decimal>>("dmgprev_spAreaInsert", areaParameter, nameParameter, shortNameParameter, sideParameter, activeParameter, endEffectiveDateParameter, endEffectiveUserIDParameter, userIDParameter);
        }

        /// <summary>
        /// Takes the insert's fields with areaID added first and userID dropped, and returns
        /// Nullable&lt;int&gt; instead of decimal. A null active is sent as NULL, not false.
        /// </summary>
        public ObjectResult<Nullable<int>> dmgprev_spAreaUpdateByID(Nullable<int> areaID, string area, string name, string shortName, string side, Nullable<bool> active, Nullable<System.DateTime> endEffectiveDate, Nullable<int> endEffectiveUserID)
        {
            var areaIDParameter = areaID.HasValue ?
                new ObjectParameter("AreaID", areaID) :
                new ObjectParameter("AreaID", typeof(int));

            var areaParameter = area != null ?
                new ObjectParameter("Area", area) :
                new ObjectParameter("Area", typeof(string));

            var nameParameter = name != null ?
                new ObjectParameter("Name", name) :
                new ObjectParameter("Name", typeof(string));

            var shortNameParameter = shortName != null ?
                new ObjectParameter("ShortName", shortName) :
                new ObjectParameter("ShortName", typeof(string));

            var sideParameter = side != null ?
                new ObjectParameter("Side", side) :
                new ObjectParameter("Side", typeof(string));

            var activeParameter = active.HasValue ?
                new ObjectParameter("Active", active) :
                new ObjectParameter("Active", typeof(bool));

            var endEffectiveDateParameter = endEffectiveDate.HasValue ?
                new ObjectParameter("EndEffectiveDate", endEffectiveDate) :
                new ObjectParameter("EndEffectiveDate", typeof(System.DateTime));

            var endEffectiveUserIDParameter = endEffectiveUserID.HasValue ?
                new ObjectParameter("EndEffectiveUserID", endEffectiveUserID) :
                new ObjectParameter("EndEffectiveUserID", typeof(int));

            return this.ExecuteFunction<Nullable<int>>("dmgprev_spAreaUpdateByID", areaIDParameter, areaParameter, nameParameter, shortNameParameter, sideParameter, activeParameter, endEffectiveDateParameter, endEffectiveUserIDParameter);
        }

        /// <summary>
        /// Parameterless; returns dmgprev_spManufacturerAreaFetchAll_Result rows.
        /// </summary>
        public ObjectResult<dmgprev_spManufacturerAreaFetchAll_Result> dmgprev_spManufacturerAreaFetchAll()
        {
            return this.ExecuteFunction<dmgprev_spManufacturerAreaFetchAll_Result>("dmgprev_spManufacturerAreaFetchAll");
        }

        /// <summary>
        /// One int key, manufacturerAreaXRefID. The rows come back as
        /// dmgprev_spManufacturerAreaFetchByID_Result objects.
        /// </summary>
        public ObjectResult<dmgprev_spManufacturerAreaFetchByID_Result> dmgprev_spManufacturerAreaFetchByID(Nullable<int> manufacturerAreaXRefID)
        {
            var manufacturerAreaXRefIDParameter = manufacturerAreaXRefID.HasValue ?
                new ObjectParameter("ManufacturerAreaXRefID", manufacturerAreaXRefID) :
                new ObjectParameter("ManufacturerAreaXRefID", typeof(int));

            return this.ExecuteFunction<dmgprev_spManufacturerAreaFetchByID_Result>("dmgprev_spManufacturerAreaFetchByID", manufacturerAreaXRefIDParameter);
        }

        /// <summary>
        /// Sends manufacturerID, areaID, userID, an end date and an end user, in that order, and
        /// returns Nullable&lt;decimal&gt;. userID comes third here, whereas dmgprev_spAreaInsert
        /// takes it last.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dmgprev_spManufacturerAreaInsert(Nullable<int> manufacturerID, Nullable<int> areaID, Nullable<int> userID, Nullable<System.DateTime> endEffectiveDate, Nullable<int> endEffectiveUserID)
        {
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));

            var areaIDParameter = areaID.HasValue ?
                new ObjectParameter("AreaID", areaID) :
                new ObjectParameter("AreaID", typeof(int));

            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));

            var endEffectiveDateParameter = endEffectiveDate.HasValue ?
                new ObjectParameter("EndEffectiveDate", endEffectiveDate) :
                new ObjectParameter("EndEffectiveDate", typeof(System.DateTime));

            var endEffectiveUserIDParameter = endEffectiveUserID.HasValue ?
                new ObjectParameter("EndEffectiveUserID", endEffectiveUserID) :
                new ObjectParameter("EndEffectiveUserID", typeof(int));

            return this.ExecuteFunction<Nullable<decimal>>("dmgprev_spManufacturerAreaInsert", manufacturerIDParameter, areaIDParameter, userIDParameter, endEffectiveDateParameter, endEffectiveUserIDParameter);
        }

        /// <summary>
        /// Takes the cross-reference ID first, then the insert's fields without userID, and returns
        /// Nullable&lt;int&gt;. The update runs during this call, whether or not the result is
        /// enumerated.
        /// </summary>
        public ObjectResult<Nullable<int>> dmgprev_spManufacturerAreaUpdateByID(Nullable<int> manufacturerAreaXRefID, Nullable<int> manufacturerID, Nullable<int> areaID, Nullable<System.DateTime> endEffectiveDate, Nullable<int> endEffectiveUserID)
        {
            var manufacturerAreaXRefIDParameter = manufacturerAreaXRefID.HasValue ?
                new ObjectParameter("ManufacturerAreaXRefID", manufacturerAreaXRefID) :
                new ObjectParameter("ManufacturerAreaXRefID", typeof(int));

            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));

            var areaIDParameter = areaID.HasValue ?
                new ObjectParameter("AreaID", areaID) :
                new ObjectParameter("AreaID", typeof(int));

            var endEffectiveDateParameter = endEffectiveDate.HasValue ?
                new ObjectParameter("EndEffectiveDate", endEffectiveDate) :
                new ObjectParameter("EndEffectiveDate", typeof(System.DateTime));

            var endEffectiveUserIDParameter = endEffectiveUserID.HasValue ?
                new ObjectParameter("EndEffectiveUserID", endEffectiveUserID) :
                new ObjectParameter("EndEffectiveUserID", typeof(int));

            return this.ExecuteFunction<Nullable<int>>("dmgprev_spManufacturerAreaUpdateByID", manufacturerAreaXRefIDParameter, manufacturerIDParameter, areaIDParameter, endEffectiveDateParameter, endEffectiveUserIDParameter);
        }
    }
}

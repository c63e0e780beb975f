/*
 * Exposes database stored procedures as one-line methods on RALDERIAEntities, each passing its
 * arguments straight to the RALDERIA_dbo_Entities_Instance member and returning that call's
 * ObjectResult. No wrapper checks, converts or defaults an argument, so nulls, empty strings and
 * out-of-range IDs reach the database call as given. The wrappers cover route code junction
 * headers and details, location and customer lookups, waybill invoice files, vehicle events and
 * check calls, accessorization reports and load corrections. No wrapper calls another, so any
 * required order, such as creating a header before adding its details, is left to the caller.
 */
using System;
using System.Linq;
using System.Data.Objects;
using System.Data.SqlClient;
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
	public partial class RALDERIAEntities : IDisposable
	{

// Functions from database


		public ObjectResult<int?> spManualASNPreUploadUpdateErrorMessage(Nullable<int> iD, string errorMessage) { return RALDERIA_dbo_Entities_Instance.spManualASNPreUploadUpdateErrorMessage(iD, errorMessage); }

		/// <summary>
		/// Each row of the result is a bare string. A null originRouteCode or customerID is
		/// forwarded as null, and how that is treated is decided by the procedure, not here.
		/// </summary>
		public ObjectResult<string> spRouteCodeJunctionHeaderFetchDestinationCodesByOriginCode(string originRouteCode, Nullable<int> customerID) { return RALDERIA_dbo_Entities_Instance.spRouteCodeJunctionHeaderFetchDestinationCodesByOriginCode(originRouteCode, customerID); }

		/// <summary>
		/// Each wrapper below forwards its arguments unchanged to RALDERIA_dbo_Entities_Instance and
		/// returns its ObjectResult as is. An ObjectResult can be enumerated only once, so
		/// materialize it, for example with ToList, before reading it twice.
		/// </summary>
		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spRouteCodeJunctionHeaderFetchOriginCarriersByCustomerID_Result> spRouteCodeJunctionHeaderFetchOriginCarriersByCustomerID(Nullable<int> customerID) { return RALDERIA_dbo_Entities_Instance.spRouteCodeJunctionHeaderFetchOriginCarriersByCustomerID(customerID); }

		/// <summary>
		/// Returns bare strings rather than a result type, so repeated values arrive as repeated
		/// strings. Apply Distinct after materializing if a unique list is needed.
		/// </summary>
		public ObjectResult<string> spRouteCodeJunctionHeaderFetchOriginCodesByCustomerID(Nullable<int> customerID) { return RALDERIA_dbo_Entities_Instance.spRouteCodeJunctionHeaderFetchOriginCodesByCustomerID(customerID); }

		/// <summary>
		/// Columns readable by the caller are fixed by the result type named after the procedure.
		/// This wrapper adds no filtering beyond the customerID argument.
		/// </summary>
		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spVINModelFetchByCustomerID_Result> spVINModelFetchByCustomerID(Nullable<int> customerID) { return RALDERIA_dbo_Entities_Instance.spVINModelFetchByCustomerID(customerID); }

		/// <summary>
		/// The same routeCodeJunctionHeaderID parameter is taken by the header fetch-by-ID, update
		/// and delete wrappers and by the detail insert, so one header ID value links those calls.
		/// </summary>
		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spRouteCodeJunctionDetailsFetch_Result> spRouteCodeJunctionDetailsFetch(Nullable<int> routeCodeJunctionHeaderID) { return RALDERIA_dbo_Entities_Instance.spRouteCodeJunctionDetailsFetch(routeCodeJunctionHeaderID); }

		/// <summary>
		/// The four criteria are forwarded in a fixed order: customer ID, origin code, destination
		/// code, origin carrier ID. spRouteCodeJunctionHeaderFetchByCriteria takes these same four
		/// plus a header ID, but yields int? values instead of result rows.
		/// </summary>
		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spRouteCodeJunctionHeaderFetch_Result> spRouteCodeJunctionHeaderFetch(Nullable<int> customerID, string originRouteCode, string destinationRouteCode, Nullable<int> originCarrierID) { return RALDERIA_dbo_Entities_Instance.spRouteCodeJunctionHeaderFetch(customerID, originRouteCode, destinationRouteCode, originCarrierID); }

		/// <summary>
		/// The result is a sequence of int?, not a plain int. FirstOrDefault() gives null both when
		/// no row comes back and when the row holds null, so use ToList().Count when those two
		/// cases must be told apart.
		/// </summary>
		public ObjectResult<Nullable<int>> spLoadVehicleCountbyLoadID(Nullable<int> loadID) { return RALDERIA_dbo_Entities_Instance.spLoadVehicleCountbyLoadID(loadID); }

		/// <summary>
		/// Returns one string per row. The states wrapper below has the same shape, and the combo
		/// wrapper between them returns a result type for callers needing city and state together.
		/// </summary>
		public ObjectResult<string> spLocationFetchCitiesByCustomerID(Nullable<int> customerID) { return RALDERIA_dbo_Entities_Instance.spLocationFetchCitiesByCustomerID(customerID); }

		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spLocationFetchCityStateComboByCustomerID_Result> spLocationFetchCityStateComboByCustomerID(Nullable<int> customerID) { return RALDERIA_dbo_Entities_Instance.spLocationFetchCityStateComboByCustomerID(customerID); }

		public ObjectResult<string> spLocationFetchStatesByCustomerID(Nullable<int> customerID) { return RALDERIA_dbo_Entities_Instance.spLocationFetchStatesByCustomerID(customerID); }

		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spLocationsFetchDestinationsForRailLoadingByCustomerID_Result> spLocationsFetchDestinationsForRailLoadingByCustomerID(Nullable<int> customerID) { return RALDERIA_dbo_Entities_Instance.spLocationsFetchDestinationsForRailLoadingByCustomerID(customerID); }

		/// <summary>
		/// Yields decimal? rows. Passing a value on to an int? parameter, such as the fileID of the
		/// bulk insert below, needs an explicit cast. For example, (int?)12m gives 12, 12.7m
		/// truncates to 12, and a value beyond the int range throws OverflowException.
		/// </summary>
		public ObjectResult<Nullable<decimal>> spWayBillInvoiceFileInsert(string fileName, Nullable<int> userID, Nullable<int> customerID) { return RALDERIA_dbo_Entities_Instance.spWayBillInvoiceFileInsert(fileName, userID, customerID); }

		/// <summary>
		/// The xml argument is a plain string handed over unchanged. Building it, including
		/// escaping special characters, is the caller's job, and nothing here checks that it is
		/// well-formed.
		/// </summary>
		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spWayBillVehicleInvoiceBulkInsert_Result> spWayBillVehicleInvoiceBulkInsert(string xml, Nullable<int> fileID) { return RALDERIA_dbo_Entities_Instance.spWayBillVehicleInvoiceBulkInsert(xml, fileID); }

		/// <summary>
		/// fileID is int?, so the signature accepts null. The same parameter name appears on the
		/// bulk insert above.
		/// </summary>
		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spWayBillVehicleInvoiceFetchByFileID_Result> spWayBillVehicleInvoiceFetchByFileID(Nullable<int> fileID) { return RALDERIA_dbo_Entities_Instance.spWayBillVehicleInvoiceFetchByFileID(fileID); }

		/// <summary>
		/// Takes no arguments, so nothing narrows the result at this layer. Any filtering must be
		/// done in LINQ after every returned row has been read.
		/// </summary>
		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spRouteLocationSelectAll_Result> spRouteLocationSelectAll() { return RALDERIA_dbo_Entities_Instance.spRouteLocationSelectAll(); }

		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spInlandWayBillFetchByVehicleID_Result> spInlandWayBillFetchByVehicleID(Nullable<int> vehicleID) { return RALDERIA_dbo_Entities_Instance.spInlandWayBillFetchByVehicleID(vehicleID); }

		/// <summary>
		/// Takes the same vehicleID parameter as the waybill fetch above but yields plain strings.
		/// Read the first element, and expect null from FirstOrDefault when no row comes back.
		/// </summary>
		public ObjectResult<string> spInlandWayBillFetchStatusByVehicleID(Nullable<int> vehicleID) { return RALDERIA_dbo_Entities_Instance.spInlandWayBillFetchStatusByVehicleID(vehicleID); }

		/// <summary>
		/// The int? rows are returned uninterpreted. Any caller treating a value as a count or
		/// status depends on what the procedure selects.
		/// </summary>
		public ObjectResult<Nullable<int>> spRouteCodeJunctionDetailDelete(Nullable<int> routeCodeJunctionDetailID) { return RALDERIA_dbo_Entities_Instance.spRouteCodeJunctionDetailDelete(routeCodeJunctionDetailID); }

		/// <summary>
		/// Three int? arguments sit side by side: header ID, junction number and detail ID.
		/// Swapping two still compiles, so named arguments guard against silent mix-ups.
		/// </summary>
		public ObjectResult<Nullable<int>> spRouteCodeJunctionDetailFetchByHeaderIDAndJunction(Nullable<int> routeCodeJunctionHeaderID, Nullable<int> junctionNumber, Nullable<int> routeCodeJunctionDetailID) { return RALDERIA_dbo_Entities_Instance.spRouteCodeJunctionDetailFetchByHeaderIDAndJunction(routeCodeJunctionHeaderID, junctionNumber, routeCodeJunctionDetailID); }

		/// <summary>
		/// Nine positional arguments, many sharing a type. The route codes, code and description
		/// are all strings, and the header, customer, junction, location and carrier IDs are all
		/// int?. A swap within either group compiles and is forwarded unnoticed, so named arguments
		/// are the safer calling style.
		/// </summary>
		public ObjectResult<Nullable<int>> spRouteCodeJunctionDetailInsert(Nullable<int> routeCodeJunctionHeaderID, Nullable<int> customerID, string originRouteCode, string destinationRouteCode, Nullable<int> junctionNumber, Nullable<int> routeLocationID, Nullable<int> carrierID, string code, string description) { return RALDERIA_dbo_Entities_Instance.spRouteCodeJunctionDetailInsert(routeCodeJunctionHeaderID, customerID, originRouteCode, destinationRouteCode, junctionNumber, routeLocationID, carrierID, code, description); }

		/// <summary>
		/// Unlike the insert, this takes no header ID, customer ID or route codes. Only the detail
		/// ID and five editable values are forwarded.
		/// </summary>
		public ObjectResult<Nullable<int>> spRouteCodeJunctionDetailUpdate(Nullable<int> routeCodeJunctionDetailID, Nullable<int> junctionNumber, Nullable<int> routeLocationID, Nullable<int> carrierID, string code, string description) { return RALDERIA_dbo_Entities_Instance.spRouteCodeJunctionDetailUpdate(routeCodeJunctionDetailID, junctionNumber, routeLocationID, carrierID, code, description); }

		public ObjectResult<Nullable<int>> spRouteCodeJunctionHeaderDelete(Nullable<int> routeCodeJunctionHeaderID) { return RALDERIA_dbo_Entities_Instance.spRouteCodeJunctionHeaderDelete(routeCodeJunctionHeaderID); }

		/// <summary>
		/// Returns int? rows instead of the header result type. The extra routeCodeJunctionHeaderID
		/// is forwarded after the same four criteria used by the plain header fetch.
		/// </summary>
		public ObjectResult<Nullable<int>> spRouteCodeJunctionHeaderFetchByCriteria(Nullable<int> customerID, string originRouteCode, string destinationRouteCode, Nullable<int> originCarrierID, Nullable<int> routeCodeJunctionHeaderID) { return RALDERIA_dbo_Entities_Instance.spRouteCodeJunctionHeaderFetchByCriteria(customerID, originRouteCode, destinationRouteCode, originCarrierID, routeCodeJunctionHeaderID); }

		/// <summary>
		/// Takes the same four arguments, in the same order, as spRouteCodeJunctionHeaderFetch, so
		/// the values used for a lookup can be reused unchanged for an insert.
		/// </summary>
		public ObjectResult<Nullable<int>> spRouteCodeJunctionHeaderInsert(Nullable<int> customerID, string originRouteCode, string destinationRouteCode, Nullable<int> originCarrierID) { return RALDERIA_dbo_Entities_Instance.spRouteCodeJunctionHeaderInsert(customerID, originRouteCode, destinationRouteCode, originCarrierID); }

		/// <summary>
		/// active is bool?, so true, false and null can all reach the database. Null is not mapped
		/// to false here.
		/// </summary>
		public ObjectResult<Nullable<int>> spRouteCodeJunctionHeaderUpdate(Nullable<int> routeCodeJunctionHeaderID, Nullable<int> customerID, string originRouteCode, string destinationRouteCode, Nullable<int> originCarrierID, Nullable<bool> active) { return RALDERIA_dbo_Entities_Instance.spRouteCodeJunctionHeaderUpdate(routeCodeJunctionHeaderID, customerID, originRouteCode, destinationRouteCode, originCarrierID, active); }

		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spRouteCodeJunctionHeaderFetchByID_Result> spRouteCodeJunctionHeaderFetchByID(Nullable<int> routeCodeJunctionHeaderID) { return RALDERIA_dbo_Entities_Instance.spRouteCodeJunctionHeaderFetchByID(routeCodeJunctionHeaderID); }

		/// <summary>
		/// The DateTime? values are forwarded as given, with no change of time zone or Kind. The
		/// caller decides whether local or UTC times are sent.
		/// </summary>
		public ObjectResult<Nullable<int>> spLoadVehicleUpdatePOD(Nullable<int> loadVehicleID, Nullable<System.DateTime> pODDate, Nullable<System.DateTime> pODIssueDate, Nullable<int> pODVehicleEventID) { return RALDERIA_dbo_Entities_Instance.spLoadVehicleUpdatePOD(loadVehicleID, pODDate, pODIssueDate, pODVehicleEventID); }

		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spLocationDealerManufacturerFetchByManufacturer_Result> spLocationDealerManufacturerFetchByManufacturer(Nullable<int> manufacturerID, Nullable<int> locationTypeID) { return RALDERIA_dbo_Entities_Instance.spLocationDealerManufacturerFetchByManufacturer(manufacturerID, locationTypeID); }

		public ObjectResult<Nullable<int>> spVehicleWorkOrderItemGetUncompletedItem(Nullable<int> vechileID, Nullable<int> locationID, Nullable<int> customerOptionID) { return RALDERIA_dbo_Entities_Instance.spVehicleWorkOrderItemGetUncompletedItem(vechileID, locationID, customerOptionID); }

		/// <summary>
		/// qCDate is forwarded exactly as supplied. A null date and an empty comments string reach
		/// the procedure as distinct values.
		/// </summary>
		public ObjectResult<Nullable<int>> spVehicleWorkOrderItemCompletebyVehicleWorkOrderItemID(Nullable<int> vehicleWorkOrderItemID, string qCName, Nullable<System.DateTime> qCDate, string comments) { return RALDERIA_dbo_Entities_Instance.spVehicleWorkOrderItemCompletebyVehicleWorkOrderItemID(vehicleWorkOrderItemID, qCName, qCDate, comments); }

		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dbo_spGetFirstLoadVehicleByVehicleID_Result> dbo_spGetFirstLoadVehicleByVehicleID(Nullable<int> vehicleID) { return RALDERIA_dbo_Entities_Instance.dbo_spGetFirstLoadVehicleByVehicleID(vehicleID); }

		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spVehicleCheckCallFetchByVehicleID_Result> spVehicleCheckCallFetchByVehicleID(Nullable<int> vehicleID) { return RALDERIA_dbo_Entities_Instance.spVehicleCheckCallFetchByVehicleID(vehicleID); }

		/// <summary>
		/// Yields decimal?, so reusing a value as an int ID needs the same explicit cast as the
		/// waybill file insert: a fraction truncates and an out-of-range value throws
		/// OverflowException. checkCallDate and revisedETA are separate DateTime? values, both
		/// passed unchanged.
		/// </summary>
		public ObjectResult<Nullable<decimal>> spVehicleCheckCallInsert(Nullable<int> vehicleID, Nullable<System.DateTime> checkCallDate, string remarks, string exactLocationText, string currentCityName, Nullable<int> vehicleEventID, Nullable<System.DateTime> revisedETA) { return RALDERIA_dbo_Entities_Instance.spVehicleCheckCallInsert(vehicleID, checkCallDate, remarks, exactLocationText, currentCityName, vehicleEventID, revisedETA); }

		public ObjectResult<Nullable<decimal>> spVehicleEventInsert_EF(Nullable<int> vehicleID, Nullable<int> eventID, Nullable<int> userID, Nullable<byte> shift, Nullable<System.DateTime> workDate, string @operator, string driver, Nullable<int> eventSourceRecordID, Nullable<System.DateTime> eventDate, Nullable<int> eventSourceID, string comment, Nullable<int> locationID, Nullable<System.DateTime> eDIDateSent, string latitude, string longitude) { return RALDERIA_dbo_Entities_Instance.spVehicleEventInsert_EF(vehicleID, eventID, userID, shift, workDate, @operator, driver, eventSourceRecordID, eventDate, eventSourceID, comment, locationID, eDIDateSent, latitude, longitude); }

		/// <summary>
		/// The customer and vehicle variants return different result types. Rows from one cannot be
		/// stored in a variable typed for the other.
		/// </summary>
		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spCustomerCityOptionFetchByCustomerID_Result> spCustomerCityOptionFetchByCustomerID(Nullable<int> customerID) { return RALDERIA_dbo_Entities_Instance.spCustomerCityOptionFetchByCustomerID(customerID); }

		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spCustomerCityOptionFetchByVehicleID_Result> spCustomerCityOptionFetchByVehicleID(Nullable<int> vehicleID) { return RALDERIA_dbo_Entities_Instance.spCustomerCityOptionFetchByVehicleID(vehicleID); }

		/// <summary>
		/// vINList is a single string, not a collection. The caller joins VINs into whatever form
		/// the procedure parses, because nothing here splits or checks it. inTransitOnly is bool?,
		/// so null is a third value distinct from false.
		/// </summary>
		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spRPTVehicleListForCheckCallMassInsert_Result> spRPTVehicleListForCheckCallMassInsert(Nullable<System.DateTime> startDate, Nullable<System.DateTime> endDate, Nullable<int> customerID, Nullable<int> carrierID, Nullable<int> destinationID, Nullable<int> rakeID, string vINList, Nullable<int> loadID, Nullable<bool> inTransitOnly, Nullable<int> manufacturerID) { return RALDERIA_dbo_Entities_Instance.spRPTVehicleListForCheckCallMassInsert(startDate, endDate, customerID, carrierID, destinationID, rakeID, vINList, loadID, inTransitOnly, manufacturerID); }

		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dbo_spVehicleFetchBySerial_Result> dbo_spVehicleFetchBySerial(string serial) { return RALDERIA_dbo_Entities_Instance.dbo_spVehicleFetchBySerial(serial); }

		/// <summary>
		/// Takes no arguments. Each call returns the procedure's export set as it stands at that
		/// moment.
		/// </summary>
		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spVehicleCheckCallSelectForExport_Result> spVehicleCheckCallSelectForExport() { return RALDERIA_dbo_Entities_Instance.spVehicleCheckCallSelectForExport(); }

		public ObjectResult<Nullable<int>> spVehicleCheckCallUpdateEDIDateSent(Nullable<int> vehicleCheckCallID) { return RALDERIA_dbo_Entities_Instance.spVehicleCheckCallUpdateEDIDateSent(vehicleCheckCallID); }

		/// <summary>
		/// The two work order dates are strings passed without parsing, so their format is the
		/// caller's responsibility. spRPTAccessorizationLog_EF takes the same five parameters with
		/// the dates typed as DateTime?.
		/// </summary>
		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spRPTAccessorizationLog_Result> spRPTAccessorizationLog(Nullable<int> customerID, Nullable<int> manufacturerID, string locationIDs, string workOrderDateFrom, string workOrderDateTo) { return RALDERIA_dbo_Entities_Instance.spRPTAccessorizationLog(customerID, manufacturerID, locationIDs, workOrderDateFrom, workOrderDateTo); }

		/// <summary>
		/// Takes the same five parameters, in the same order, as spRPTAccessorizationLog, including
		/// string dates and one locationIDs string, but returns a different result type. Choose
		/// between them by the columns needed.
		/// </summary>
		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spRPTAccessorizationLogNoMarket_Result> spRPTAccessorizationLogNoMarket(Nullable<int> customerID, Nullable<int> manufacturerID, string locationIDs, string workOrderDateFrom, string workOrderDateTo) { return RALDERIA_dbo_Entities_Instance.spRPTAccessorizationLogNoMarket(customerID, manufacturerID, locationIDs, workOrderDateFrom, workOrderDateTo); }

		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spMarketFetchByCustomerID_Result> spMarketFetchByCustomerID(Nullable<int> customerID) { return RALDERIA_dbo_Entities_Instance.spMarketFetchByCustomerID(customerID); }

		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spLocationAccessorizationSelectByUserPrivilegeCustomer_Result> spLocationAccessorizationSelectByUserPrivilegeCustomer(Nullable<int> userID, Nullable<int> customerID) { return RALDERIA_dbo_Entities_Instance.spLocationAccessorizationSelectByUserPrivilegeCustomer(userID, customerID); }

		/// <summary>
		/// locationIDs is one string, and any list of IDs within it is composed by the caller. The
		/// _EF variant below takes identical arguments and differs only in its result type.
		/// </summary>
		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spRPTAccessorizationDetail_Result> spRPTAccessorizationDetail(Nullable<int> customerID, Nullable<int> manufacturerID, string locationIDs) { return RALDERIA_dbo_Entities_Instance.spRPTAccessorizationDetail(customerID, manufacturerID, locationIDs); }

		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spRPTAccessorizationDetail_EF_Result> spRPTAccessorizationDetail_EF(Nullable<int> customerID, Nullable<int> manufacturerID, string locationIDs) { return RALDERIA_dbo_Entities_Instance.spRPTAccessorizationDetail_EF(customerID, manufacturerID, locationIDs); }

		/// <summary>
		/// DateTime? dates replace the string dates of spRPTAccessorizationLog, so no caller-side
		/// date formatting is involved. A null date is forwarded as null.
		/// </summary>
		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spRPTAccessorizationLog_EF_Result> spRPTAccessorizationLog_EF(Nullable<int> customerID, Nullable<int> manufacturerID, string locationIDs, Nullable<System.DateTime> workOrderDateFrom, Nullable<System.DateTime> workOrderDateTo) { return RALDERIA_dbo_Entities_Instance.spRPTAccessorizationLog_EF(customerID, manufacturerID, locationIDs, workOrderDateFrom, workOrderDateTo); }

		/// <summary>
		/// The VIN is passed as given, with no trimming or case change. " ABC" and "ABC" therefore
		/// reach the procedure as different strings.
		/// </summary>
		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dbo_spGetVehicleRecordByVIN_Result> dbo_spGetVehicleRecordByVIN(string vIN) { return RALDERIA_dbo_Entities_Instance.dbo_spGetVehicleRecordByVIN(vIN); }

		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dbo_spGetCustomerLocationFromCustomerIDAndRampCode_Result> dbo_spGetCustomerLocationFromCustomerIDAndRampCode(Nullable<int> customerID, string rampCode) { return RALDERIA_dbo_Entities_Instance.dbo_spGetCustomerLocationFromCustomerIDAndRampCode(customerID, rampCode); }

		/// <summary>
		/// The lookup key is one string forwarded unchanged. Any padding or case rules it needs are
		/// applied by the caller or by the procedure.
		/// </summary>
		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dbo_spGetLocationByMelsabexSPLC_Result> dbo_spGetLocationByMelsabexSPLC(string melsabexSPLC) { return RALDERIA_dbo_Entities_Instance.dbo_spGetLocationByMelsabexSPLC(melsabexSPLC); }

		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dbo_spGetVehicleRecordByVehicleID_Result> dbo_spGetVehicleRecordByVehicleID(Nullable<int> vehicleID) { return RALDERIA_dbo_Entities_Instance.dbo_spGetVehicleRecordByVehicleID(vehicleID); }

		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dbo_spGetLocationByID_Result> dbo_spGetLocationByID(Nullable<int> locationID) { return RALDERIA_dbo_Entities_Instance.dbo_spGetLocationByID(locationID); }

		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dbo_spGetVehicleLocationByVehicleID_Result> dbo_spGetVehicleLocationByVehicleID(Nullable<int> vehicleID) { return RALDERIA_dbo_Entities_Instance.dbo_spGetVehicleLocationByVehicleID(vehicleID); }

		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dbo_spGetManufacturerByID_Result> dbo_spGetManufacturerByID(Nullable<int> mfgID) { return RALDERIA_dbo_Entities_Instance.dbo_spGetManufacturerByID(mfgID); }

		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dbo_spGetVINModelByID_Result> dbo_spGetVINModelByID(Nullable<int> vmID) { return RALDERIA_dbo_Entities_Instance.dbo_spGetVINModelByID(vmID); }

		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dbo_spGetCustomerRecord_Result> dbo_spGetCustomerRecord(Nullable<int> customerID) { return RALDERIA_dbo_Entities_Instance.dbo_spGetCustomerRecord(customerID); }

		/// <summary>
		/// Both vinYear and each result row are strings, with mfgID the only numeric argument. No
		/// conversion of the year to a number happens here.
		/// </summary>
		public ObjectResult<string> dbo_spGetYearFromVINYearAndManufacturer(Nullable<int> mfgID, string vinYear) { return RALDERIA_dbo_Entities_Instance.dbo_spGetYearFromVINYearAndManufacturer(mfgID, vinYear); }

		/// <summary>
		/// userID is forwarded with the carrier change. Whether it is recorded is up to the
		/// procedure.
		/// </summary>
		public ObjectResult<Nullable<int>> spLoadCorrectionsUpdateCarrier(Nullable<int> loadID, Nullable<int> carrierID, Nullable<int> userID) { return RALDERIA_dbo_Entities_Instance.spLoadCorrectionsUpdateCarrier(loadID, carrierID, userID); }

		/// <summary>
		/// vinList is one string, like the check call vehicle list report above. origin and
		/// destination are int? IDs here, not codes.
		/// </summary>
		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spLoadsFetchForSCACCorrections_Result> spLoadsFetchForSCACCorrections(string vinList, Nullable<System.DateTime> departureStart, Nullable<System.DateTime> departureEnd, Nullable<int> carrierID, Nullable<int> origin, Nullable<int> destination, Nullable<int> loadID) { return RALDERIA_dbo_Entities_Instance.spLoadsFetchForSCACCorrections(vinList, departureStart, departureEnd, carrierID, origin, destination, loadID); }

		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dbo_spGetManufacturerByCustomerID_Result> dbo_spGetManufacturerByCustomerID(Nullable<int> customerID, Nullable<int> userID) { return RALDERIA_dbo_Entities_Instance.dbo_spGetManufacturerByCustomerID(customerID, userID); }

		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spLoadSelect_Result> spLoadSelect(Nullable<int> loadID) { return RALDERIA_dbo_Entities_Instance.spLoadSelect(loadID); }

		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dbo_spVehicleArrivalAndFirstMoveEventSelect_Result> dbo_spVehicleArrivalAndFirstMoveEventSelect(Nullable<int> vehicleID, Nullable<int> locationID) { return RALDERIA_dbo_Entities_Instance.dbo_spVehicleArrivalAndFirstMoveEventSelect(vehicleID, locationID); }

		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dbo_spGetCustomerLocationByCustomerIDAndLocationID_Result> dbo_spGetCustomerLocationByCustomerIDAndLocationID(Nullable<int> customerID, Nullable<int> locationID) { return RALDERIA_dbo_Entities_Instance.dbo_spGetCustomerLocationByCustomerIDAndLocationID(customerID, locationID); }

		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dbo_spLoadInfoSelectByVehicleEventID_Result> dbo_spLoadInfoSelectByVehicleEventID(Nullable<int> vehicleEventID) { return RALDERIA_dbo_Entities_Instance.dbo_spLoadInfoSelectByVehicleEventID(vehicleEventID); }

		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dbo_spVehicleLocationSelectByVehicleIDVehicleEventID_Result> dbo_spVehicleLocationSelectByVehicleIDVehicleEventID(Nullable<int> vehicleID, Nullable<int> vehicleEventID) { return RALDERIA_dbo_Entities_Instance.dbo_spVehicleLocationSelectByVehicleIDVehicleEventID(vehicleID, vehicleEventID); }

		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dbo_spCurrencySelectByCode_Result> dbo_spCurrencySelectByCode(string code) { return RALDERIA_dbo_Entities_Instance.dbo_spCurrencySelectByCode(code); }

		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spIntermediateLocationSelectByManufacturer_Result> spIntermediateLocationSelectByManufacturer(Nullable<int> manufacturerID) { return RALDERIA_dbo_Entities_Instance.spIntermediateLocationSelectByManufacturer(manufacturerID); }

		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spRPTCurrentMelsabexInventory_Result> spRPTCurrentMelsabexInventory() { return RALDERIA_dbo_Entities_Instance.spRPTCurrentMelsabexInventory(); }

		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dbo_spLocationDealerManufacturerSelectByManufacturerIDAndDealerCode_Result> dbo_spLocationDealerManufacturerSelectByManufacturerIDAndDealerCode(Nullable<int> manufacturerID, string dealerCode) { return RALDERIA_dbo_Entities_Instance.dbo_spLocationDealerManufacturerSelectByManufacturerIDAndDealerCode(manufacturerID, dealerCode); }

		/// <summary>
		/// Three consecutive string arguments follow the vehicle ID. Swapping any two of them
		/// compiles and is forwarded unnoticed.
		/// </summary>
		public ObjectResult<Nullable<int>> dbo_spAztecaVehicleInventoryDealerAssignmentXRefInsert(Nullable<int> vehicleID, string unitID, string uRN, string sON) { return RALDERIA_dbo_Entities_Instance.dbo_spAztecaVehicleInventoryDealerAssignmentXRefInsert(vehicleID, unitID, uRN, sON); }

		public ObjectResult<string> dbo_spCarrierSelectCarrierCodeByCarrierID(Nullable<int> carrierID) { return RALDERIA_dbo_Entities_Instance.dbo_spCarrierSelectCarrierCodeByCarrierID(carrierID); }

		/// <summary>
		/// Takes the same seven arguments, in the same order, as the insert-update wrapper below:
		/// six int? IDs followed by a bool? flag. Keeping the two lists in step lets one set of
		/// values drive both calls.
		/// </summary>
		public ObjectResult<Nullable<int>> dbo_spAztecaRouteInformationDelete(Nullable<int> fdOriginLocationID, Nullable<int> fdRouteFinalLocationID, Nullable<int> fdFirstLegDestinationLocationID, Nullable<int> fdFirstLegTransportModeID, Nullable<int> fdDistributorDestinationLocationID, Nullable<int> fdDistributorTransportModeID, Nullable<bool> fdPrimary) { return RALDERIA_dbo_Entities_Instance.dbo_spAztecaRouteInformationDelete(fdOriginLocationID, fdRouteFinalLocationID, fdFirstLegDestinationLocationID, fdFirstLegTransportModeID, fdDistributorDestinationLocationID, fdDistributorTransportModeID, fdPrimary); }

		public ObjectResult<Nullable<int>> dbo_spAztecaRouteInformationInsertUpdate(Nullable<int> fdOriginLocationID, Nullable<int> fdRouteFinalLocationID, Nullable<int> fdFirstLegDestinationLocationID, Nullable<int> fdFirstLegTransportModeID, Nullable<int> fdDistributorDestinationLocationID, Nullable<int> fdDistributorTransportModeID, Nullable<bool> fdPrimary) { return RALDERIA_dbo_Entities_Instance.dbo_spAztecaRouteInformationInsertUpdate(fdOriginLocationID, fdRouteFinalLocationID, fdFirstLegDestinationLocationID, fdFirstLegTransportModeID, fdDistributorDestinationLocationID, fdDistributorTransportModeID, fdPrimary); }

		/// <summary>
		/// start and end are DateTime?, and nothing here checks that start precedes end or that
		/// either is set.
		/// </summary>
		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spPossessorsDepartureByCustomer_Result> spPossessorsDepartureByCustomer(Nullable<System.DateTime> start, Nullable<System.DateTime> end, Nullable<int> customerID, Nullable<int> originID) { return RALDERIA_dbo_Entities_Instance.spPossessorsDepartureByCustomer(start, end, customerID, originID); }

		/// <summary>
		/// A customer ID and a customer-side code string are forwarded together. The same pairing
		/// appears in the equipment lookup at the end.
		/// </summary>
		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dbo_spCustomerCarrierSelectByCustomerIDCarrierCode_Result> dbo_spCustomerCarrierSelectByCustomerIDCarrierCode(Nullable<int> customerID, string customerCarrierCode) { return RALDERIA_dbo_Entities_Instance.dbo_spCustomerCarrierSelectByCustomerIDCarrierCode(customerID, customerCarrierCode); }

		/// <summary>
		/// Takes a load ID and a destination ID. The origin counterpart below has the same
		/// signature shape, so passing a destination ID to it compiles without complaint.
		/// </summary>
		public ObjectResult<Nullable<int>> spLoadVehicleUpdateDestinationID(Nullable<int> loadId, Nullable<int> destinationId) { return RALDERIA_dbo_Entities_Instance.spLoadVehicleUpdateDestinationID(loadId, destinationId); }

		public ObjectResult<Nullable<int>> spLoadVehicleUpdateOriginID(Nullable<int> loadId, Nullable<int> originId) { return RALDERIA_dbo_Entities_Instance.spLoadVehicleUpdateOriginID(loadId, originId); }

		/// <summary>
		/// Like the customer carrier lookup, this pairs customerID with a customer-specific code
		/// string. An empty code reaches the procedure as an empty string, not as null.
		/// </summary>
		public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dbo_spEquipmentSelectByCustomerIDCustomerCode_Result> dbo_spEquipmentSelectByCustomerIDCustomerCode(Nullable<int> customerID, string customerEquipmentCode) { return RALDERIA_dbo_Entities_Instance.dbo_spEquipmentSelectByCustomerIDCustomerCode(customerID, customerEquipmentCode); }

	}


}

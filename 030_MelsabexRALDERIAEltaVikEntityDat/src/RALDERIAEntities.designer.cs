#pragma warning disable 1591

namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
	using System;
	using System.Data.Objects;
	using System.Data.EntityClient;

	public partial class RALDERIAEntities : global::System.IDisposable
	{
        #region Methods

		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spParkZoneRowFetchByPrebayRuleID_Result> spParkZoneRowFetchByPrebayRuleID(global::System.Nullable<int> prebayRuleID)
		{
			return RALDERIA_dbo_Entities_Instance.spParkZoneRowFetchByPrebayRuleID(prebayRuleID);
		}

		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spParkZoneRowFetchByPrebayRuleIDParkZoneID_Result> spParkZoneRowFetchByPrebayRuleIDParkZoneID(global::System.Nullable<int> prebayRuleID, global::System.Nullable<int> parkZoneID)
		{
			return RALDERIA_dbo_Entities_Instance.spParkZoneRowFetchByPrebayRuleIDParkZoneID(prebayRuleID, parkZoneID);
		}

		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spParkZoneRowTypeFetchAll_Result> spParkZoneRowTypeFetchAll()
		{
			return RALDERIA_dbo_Entities_Instance.spParkZoneRowTypeFetchAll();
		}

		public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> dbo_spCustomerInsert(global::System.Nullable<int> customerID, global::System.String customerName, global::System.String description, global::System.Nullable<bool> active, global::System.Nullable<int> privilegeID, global::System.String acuityCustomerNumber, global::System.String customerCode, global::System.Nullable<int> createUserId, global::System.Nullable<global::System.DateTime> endEffectiveDate, global::System.Nullable<int> endUserID)
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spCustomerInsert(customerID, customerName, description, active, privilegeID, acuityCustomerNumber, customerCode, createUserId, endEffectiveDate, endUserID);
		}

		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spCustomerSelectMaxID_Result> dbo_spCustomerSelectMaxID()
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spCustomerSelectMaxID();
		}

		public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> dbo_spManufacturerInsert(global::System.Nullable<int> manufacturerID, global::System.String manufacturerName, global::System.Nullable<bool> fdActive, global::System.Nullable<int> privilegeID, global::System.Nullable<int> iDMCompanyID)
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spManufacturerInsert(manufacturerID, manufacturerName, fdActive, privilegeID, iDMCompanyID);
		}


		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spManufacturerSelectAll_Result> dbo_spManufacturerSelectAll(global::System.Nullable<bool> showActiveOnly)
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spManufacturerSelectAll(showActiveOnly);
		}
	
		public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> dbo_spManufcatuerUpdate(global::System.Nullable<int> manufacturerID, global::System.Nullable<bool> active)
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spManufcatuerUpdate(manufacturerID, active);
		}

		public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> dbo_spCustomerUpdateActive(global::System.Nullable<int> customerID, global::System.Nullable<bool> active)
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spCustomerUpdateActive(customerID, active);
		}


		public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> spVehicleLocationInsert(global::System.Nullable<int> vehicleID, global::System.Nullable<int> vehicleEventID, global::System.Nullable<int> locationID, global::System.Nullable<int> parkZoneID, global::System.String bayLocation, global::System.String comment, global::System.Nullable<global::System.DateTime> beginDate, global::System.Nullable<global::System.DateTime> endDate, global::System.Nullable<int> beginLoadID, global::System.Nullable<int> endLoadID)
		{
			return RALDERIA_dbo_Entities_Instance.spVehicleLocationInsert(vehicleID, vehicleEventID, locationID, parkZoneID, bayLocation, comment, beginDate, endDate, beginLoadID, endLoadID);
		}


		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spEquipmentSelectByTransportationMode_Result> spEquipmentSelectByTransportationMode(global::System.Nullable<int> transportationModeID)
		{
			return RALDERIA_dbo_Entities_Instance.spEquipmentSelectByTransportationMode(transportationModeID);
		}

		public global::System.Data.Objects.ObjectResult<global::System.Nullable<decimal>> spVW3LSurveyInsert(global::System.Nullable<int> vehicleID, global::System.Nullable<bool> q1VehicleOperable, global::System.Nullable<bool> q2AllPartsAttached, global::System.Nullable<bool> q3NoCollisionDmg, global::System.Nullable<bool> q4EngineRunNormal, global::System.Nullable<bool> q5DentsSmallerThanBaseball, global::System.Nullable<bool> q6ScratchesSmThan12in, global::System.Nullable<bool> q7TiresMatchAndHubcaps, global::System.Nullable<bool> q8GlassIntactNoCracks, global::System.Nullable<bool> q9InteriorNoStains, global::System.Nullable<bool> q10InteriorNoOdors, global::System.Nullable<bool> q11NormalWearAndTear, global::System.Nullable<bool> q12LikeNewVehicle, global::System.Nullable<int> userID)
		{
			return RALDERIA_dbo_Entities_Instance.spVW3LSurveyInsert(vehicleID, q1VehicleOperable, q2AllPartsAttached, q3NoCollisionDmg, q4EngineRunNormal, q5DentsSmallerThanBaseball, q6ScratchesSmThan12in, q7TiresMatchAndHubcaps, q8GlassIntactNoCracks, q9InteriorNoStains, q10InteriorNoOdors, q11NormalWearAndTear, q12LikeNewVehicle, userID);
		}

		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spEventFetchAll_Result> spEventFetchAll()
		{
			return RALDERIA_dbo_Entities_Instance.spEventFetchAll();
		}

		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spGeneralNotificationFetchByCustomerCodeAlertTypeCode_Result> spGeneralNotificationFetchByCustomerCodeAlertTypeCode(global::System.String customerCode, global::System.String alertTypeCode)
		{
			return RALDERIA_dbo_Entities_Instance.spGeneralNotificationFetchByCustomerCodeAlertTypeCode(customerCode, alertTypeCode);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spLocationDealerCodeOnInventoryFetch_Result> dbo_spLocationDealerCodeOnInventoryFetch(global::System.Nullable<int> manufacturerID)
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spLocationDealerCodeOnInventoryFetch(manufacturerID);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spLocationCurrentInventoryByDealerCode_Result> dbo_spLocationCurrentInventoryByDealerCode(global::System.Nullable<int> manufacturerID, global::System.Nullable<int> customerID, global::System.Nullable<int> locationID, global::System.String dealerCode, global::System.Nullable<int> userID)
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spLocationCurrentInventoryByDealerCode(manufacturerID, customerID, locationID, dealerCode, userID);
		}

		
		public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> dbo_spVehicleFleetUpdate(global::System.Nullable<int> vehicleID, global::System.Nullable<int> fleetID)
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spVehicleFleetUpdate(vehicleID, fleetID);
		}


		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spCustomerOptionSelectByCustomerOptionID_Result> dbo_spCustomerOptionSelectByCustomerOptionID(global::System.Nullable<int> customerOptionID)
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spCustomerOptionSelectByCustomerOptionID(customerOptionID);
		}

		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spCustomerOptionSelectByOptionCodeManufacturerID_Result> dbo_spCustomerOptionSelectByOptionCodeManufacturerID(global::System.String optionCode, global::System.Nullable<int> manufacturerID)
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spCustomerOptionSelectByOptionCodeManufacturerID(optionCode, manufacturerID);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> dbo_spCustomerOptionInsert(global::System.Nullable<int> manufacturerID, global::System.String optionCode, global::System.String description)
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spCustomerOptionInsert(manufacturerID, optionCode, description);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> dbo_spCustomerOptionUpdate(global::System.Nullable<int> customerOptionID, global::System.String optionCode, global::System.String description)
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spCustomerOptionUpdate(customerOptionID, optionCode, description);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> dbo_spAccountingFCAPaymentInsert(global::System.Nullable<int> eDIImportFCAPaymentID, global::System.Nullable<int> vehicleID, global::System.String wholeVin, global::System.String freightBillNumber, global::System.Nullable<global::System.DateTime> processDate, global::System.Nullable<global::System.DateTime> dueDate, global::System.Nullable<global::System.DateTime> billDate, global::System.String type, global::System.String modeService, global::System.String modeServiceDescription, global::System.Nullable<int> storageDays, global::System.String storageFiscalPeriod, global::System.String status, global::System.Nullable<global::System.DateTime> settlementDate, global::System.Nullable<decimal> amountPaid, global::System.String currency, global::System.String fCAInvoiceNumber, global::System.String checkNumber)
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spAccountingFCAPaymentInsert(eDIImportFCAPaymentID, vehicleID, wholeVin, freightBillNumber, processDate, dueDate, billDate, type, modeService, modeServiceDescription, storageDays, storageFiscalPeriod, status, settlementDate, amountPaid, currency, fCAInvoiceNumber, checkNumber);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::System.Nullable<decimal>> spVehicleETAUpdateInsert(global::System.Nullable<int> vehicleID, global::System.Nullable<global::System.DateTime> eta, global::System.Nullable<int> locationid, global::System.Nullable<int> createdByUserID)
		{
			return RALDERIA_dbo_Entities_Instance.spVehicleETAUpdateInsert(vehicleID, eta, locationid, createdByUserID);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> dbo_spLoadVehicleSelectByVehicleIDName(global::System.Nullable<int> vehicleID, global::System.String transportationName1, global::System.Nullable<int> customerID)
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spLoadVehicleSelectByVehicleIDName(vehicleID, transportationName1, customerID);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> dbo_spVehicleEventUpdateAccountingEventID(global::System.Nullable<int> vehicleEventID, global::System.Nullable<int> accountingEventID)
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spVehicleEventUpdateAccountingEventID(vehicleEventID, accountingEventID);
		}

		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spDealerLocationSelectByLocationIDManufacturerID_Result> dbo_spDealerLocationSelectByLocationIDManufacturerID(global::System.Nullable<int> locationID, global::System.Nullable<int> manufacturerID)
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spDealerLocationSelectByLocationIDManufacturerID(locationID, manufacturerID);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spVehicleWorkOrderDelete_Result> dbo_spVehicleWorkOrderDelete(global::System.Nullable<int> vehicleWorkOrderID, global::System.Nullable<int> userID)
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spVehicleWorkOrderDelete(vehicleWorkOrderID, userID);
		}
	
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spVehicleWorkOrderItemSelectByCriteria_Result> dbo_spVehicleWorkOrderItemSelectByCriteria(global::System.Nullable<int> locationID, global::System.Nullable<int> manufacturerID, global::System.Nullable<int> customerOptionID, global::System.Nullable<int> optionActionID, global::System.String inspector, global::System.String vehicles)
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spVehicleWorkOrderItemSelectByCriteria(locationID, manufacturerID, customerOptionID, optionActionID, inspector, vehicles);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spCustomerOptionSelectByLocationID_Result> dbo_spCustomerOptionSelectByLocationID(global::System.Nullable<int> locationID, global::System.String locationCode)
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spCustomerOptionSelectByLocationID(locationID, locationCode);
		}
	

		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spVINModelGroupNameFetchAllByCustomerID_Result> spVINModelGroupNameFetchAllByCustomerID(global::System.Nullable<int> customerID)
		{
			return RALDERIA_dbo_Entities_Instance.spVINModelGroupNameFetchAllByCustomerID(customerID);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spDriveAwayFindDuplicateRecord_Result> dbo_spDriveAwayFindDuplicateRecord(global::System.String vIN, global::System.Nullable<int> originLocationID, global::System.Nullable<int> destinationLocationID, global::System.Nullable<global::System.DateTime> eventDate)
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spDriveAwayFindDuplicateRecord(vIN, originLocationID, destinationLocationID, eventDate);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spCustomerCarrierFetchCoalesceAllByCustomerID_Result> spCustomerCarrierFetchCoalesceAllByCustomerID(global::System.Nullable<int> customerID)
		{
			return RALDERIA_dbo_Entities_Instance.spCustomerCarrierFetchCoalesceAllByCustomerID(customerID);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spSelrozoDeMexicoTripStartReport_Result> dbo_spSelrozoDeMexicoTripStartReport(global::System.Nullable<global::System.DateTime> startDate, global::System.Nullable<global::System.DateTime> endDate, global::System.Nullable<int> period)
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spSelrozoDeMexicoTripStartReport(startDate, endDate, period);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spSelrozoDeMexicoTripstartReportSelectLocations_Result> dbo_spSelrozoDeMexicoTripstartReportSelectLocations(global::System.Nullable<int> userID)
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spSelrozoDeMexicoTripstartReportSelectLocations(userID);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spRPTYardAgingDetail_Result> spRPTYardAgingDetail(global::System.Nullable<int> locationID, global::System.Nullable<int> manufacturerID, global::System.Nullable<int> customerID, global::System.Nullable<int> userID, global::System.Nullable<int> age)
		{
			return RALDERIA_dbo_Entities_Instance.spRPTYardAgingDetail(locationID, manufacturerID, customerID, userID, age);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spRPTYardAgingSummary_Result> spRPTYardAgingSummary(global::System.Nullable<int> locationID, global::System.String manufacturerIDs, global::System.Nullable<int> customerID, global::System.Nullable<int> userID)
		{
			return RALDERIA_dbo_Entities_Instance.spRPTYardAgingSummary(locationID, manufacturerIDs, customerID, userID);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spRPTRealTimeInTransitByCustomerID_Result> spRPTRealTimeInTransitByCustomerID(global::System.Nullable<int> customerID)
		{
			return RALDERIA_dbo_Entities_Instance.spRPTRealTimeInTransitByCustomerID(customerID);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spRPTYardAgingSummaryWeb_Result> spRPTYardAgingSummaryWeb(global::System.Nullable<int> locationID, global::System.String manufacturerIDs, global::System.Nullable<int> customerID, global::System.Nullable<int> userID)
		{
			return RALDERIA_dbo_Entities_Instance.spRPTYardAgingSummaryWeb(locationID, manufacturerIDs, customerID, userID);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spRPTTruckInTransit_Result> spRPTTruckInTransit(global::System.Nullable<int> manufacturerID, global::System.Nullable<int> destinationLocationID, global::System.Nullable<int> originLocationID, global::System.Nullable<global::System.DateTime> departureRangeStart, global::System.Nullable<global::System.DateTime> departureRangeEnd, global::System.Nullable<int> carrierID, global::System.String invoiceNumber, global::System.String truckNumber, global::System.Nullable<int> customerID)
		{
			return RALDERIA_dbo_Entities_Instance.spRPTTruckInTransit(manufacturerID, destinationLocationID, originLocationID, departureRangeStart, departureRangeEnd, carrierID, invoiceNumber, truckNumber, customerID);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spVehicleWorkOrderItemFetchByID_Result> spVehicleWorkOrderItemFetchByID(global::System.Nullable<int> iD)
		{
			return RALDERIA_dbo_Entities_Instance.spVehicleWorkOrderItemFetchByID(iD);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spVehicleHoldCodeCurrentByVehicleID_Result> dbo_spVehicleHoldCodeCurrentByVehicleID(global::System.Nullable<int> vehicleID)
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spVehicleHoldCodeCurrentByVehicleID(vehicleID);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spProductionStatusSelectByManufacturer_Result> dbo_spProductionStatusSelectByManufacturer(global::System.Nullable<int> manufacturerID)
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spProductionStatusSelectByManufacturer(manufacturerID);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spLocationSelectByCustomerIDUserPrivilegeFilterConditionForFinder_Result> spLocationSelectByCustomerIDUserPrivilegeFilterConditionForFinder(global::System.Nullable<int> userID, global::System.Nullable<int> customerID, global::System.String filterCondition, global::System.Nullable<int> beginIndex, global::System.Nullable<int> endIndex)
		{
			return RALDERIA_dbo_Entities_Instance.spLocationSelectByCustomerIDUserPrivilegeFilterConditionForFinder(userID, customerID, filterCondition, beginIndex, endIndex);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::System.Nullable<decimal>> dbo_spVehicleTransferInsert(global::System.Nullable<int> customerID, global::System.Nullable<int> vehicleID, global::System.Nullable<int> originID, global::System.Nullable<int> destinationID, global::System.Nullable<int> vehicleEventID, global::System.Nullable<global::System.DateTime> eventDate)
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spVehicleTransferInsert(customerID, vehicleID, originID, destinationID, vehicleEventID, eventDate);
		}


		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spRouteLocationFetchAllEF_Result> spRouteLocationFetchAllEF()
		{
			return RALDERIA_dbo_Entities_Instance.spRouteLocationFetchAllEF();
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spAllocationSelect_Result> dbo_spAllocationSelect(global::System.Nullable<int> customerID, global::System.Nullable<int> manufacturerID, global::System.Nullable<int> locationID, global::System.Nullable<int> marketID, global::System.Nullable<int> carrierID)
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spAllocationSelect(customerID, manufacturerID, locationID, marketID, carrierID);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spAllocationSelectByVehicleID_Result> dbo_spAllocationSelectByVehicleID(global::System.Nullable<int> vehicleID)
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spAllocationSelectByVehicleID(vehicleID);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spAllocationSelectByVINList_Result> dbo_spAllocationSelectByVINList(global::System.String vINList)
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spAllocationSelectByVINList(vINList);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spLocationDealerManufacturerSelectAll_Result> dbo_spLocationDealerManufacturerSelectAll()
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spLocationDealerManufacturerSelectAll();
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spLoadHistoryByUserID_Result> spLoadHistoryByUserID(global::System.String vIN, global::System.Nullable<int> userID)
		{
			return RALDERIA_dbo_Entities_Instance.spLoadHistoryByUserID(vIN, userID);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spVehicleProofOfDeliveryFindDuplicateRecord_Result> dbo_spVehicleProofOfDeliveryFindDuplicateRecord(global::System.String vIN, global::System.Nullable<int> originLocationID, global::System.Nullable<int> destinationLocationID, global::System.Nullable<global::System.DateTime> eventDate)
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spVehicleProofOfDeliveryFindDuplicateRecord(vIN, originLocationID, destinationLocationID, eventDate);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spCustomerFleetSelectByCustomerIDFleetID_Result> dbo_spCustomerFleetSelectByCustomerIDFleetID(global::System.Nullable<int> customerID, global::System.Nullable<int> fleetID)
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spCustomerFleetSelectByCustomerIDFleetID(customerID, fleetID);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.MB_spUCodeFromFVSServicesFetchActive_Result> MB_spUCodeFromFVSServicesFetchActive()
		{
			return RALDERIA_dbo_Entities_Instance.MB_spUCodeFromFVSServicesFetchActive();
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.MB_spVehicleInventoryBulkUpdateUCodes_Result> MB_spVehicleInventoryBulkUpdateUCodes(global::System.String vINList, global::System.String uCode, global::System.Nullable<int> userID, global::System.Nullable<int> eventSourceID, global::System.Nullable<int> eventSourceRecordID)
		{
			return RALDERIA_dbo_Entities_Instance.MB_spVehicleInventoryBulkUpdateUCodes(vINList, uCode, userID, eventSourceID, eventSourceRecordID);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spDriveawayOriginRegionsFetch_Result> spDriveawayOriginRegionsFetch()
		{
			return RALDERIA_dbo_Entities_Instance.spDriveawayOriginRegionsFetch();
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spManualASNUploadCustomerDefaultHoldFetchByCustomerID_Result> spManualASNUploadCustomerDefaultHoldFetchByCustomerID(global::System.Nullable<int> customerID)
		{
			return RALDERIA_dbo_Entities_Instance.spManualASNUploadCustomerDefaultHoldFetchByCustomerID(customerID);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.MB_spVehicleBailmentPoolAgingFetch_Result> MB_spVehicleBailmentPoolAgingFetch(global::System.String vINList, global::System.String agingRange, global::System.Nullable<global::System.DateTime> arrivalStartDate, global::System.Nullable<global::System.DateTime> arrivalEndDate, global::System.Nullable<bool> paid)
		{
			return RALDERIA_dbo_Entities_Instance.MB_spVehicleBailmentPoolAgingFetch(vINList, agingRange, arrivalStartDate, arrivalEndDate, paid);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> MB_spVehicleBailmentPoolAgingMarkPaid(global::System.Nullable<int> bailmentRecordID, global::System.String ageRange, global::System.Nullable<int> paidByUserId)
		{
			return RALDERIA_dbo_Entities_Instance.MB_spVehicleBailmentPoolAgingMarkPaid(bailmentRecordID, ageRange, paidByUserId);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::System.Nullable<bool>> MB_spValidateStagedCarrierForUcode(global::System.Nullable<int> vehicleID, global::System.Nullable<int> stagedCurrentLocationID, global::System.Nullable<int> carrierID)
		{
			return RALDERIA_dbo_Entities_Instance.MB_spValidateStagedCarrierForUcode(vehicleID, stagedCurrentLocationID, carrierID);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spVehicleYardAccessoryCheckByVIN_Result> spVehicleYardAccessoryCheckByVIN(global::System.String vIN)
		{
			return RALDERIA_dbo_Entities_Instance.spVehicleYardAccessoryCheckByVIN(vIN);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spPrebayLogFetchForDashboard_Result> spPrebayLogFetchForDashboard(global::System.Nullable<int> locationID, global::System.Nullable<global::System.DateTime> watchStart)
		{
			return RALDERIA_dbo_Entities_Instance.spPrebayLogFetchForDashboard(locationID, watchStart);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> spPrebayVanPickupDriver(global::System.Nullable<int> vanPickupID, global::System.Nullable<global::System.DateTime> pickupTime, global::System.String latitude, global::System.String longitude)
		{
			return RALDERIA_dbo_Entities_Instance.spPrebayVanPickupDriver(vanPickupID, pickupTime, latitude, longitude);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> spPrebayVanStartTrip(global::System.Nullable<int> locationID, global::System.Nullable<global::System.DateTime> tripStartTime, global::System.Nullable<global::System.DateTime> shootWatchStartTime, global::System.String latitude, global::System.String longitude)
		{
			return RALDERIA_dbo_Entities_Instance.spPrebayVanStartTrip(locationID, tripStartTime, shootWatchStartTime, latitude, longitude);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> spPrebayVanStopTrip(global::System.Nullable<int> locationID, global::System.Nullable<global::System.DateTime> shootWatchStartTime, global::System.Nullable<global::System.DateTime> stopTripTime, global::System.String latitude, global::System.String longitude)
		{
			return RALDERIA_dbo_Entities_Instance.spPrebayVanStopTrip(locationID, shootWatchStartTime, stopTripTime, latitude, longitude);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spPrebayVanGetTripMetrics_Result> spPrebayVanGetTripMetrics(global::System.Nullable<int> locationID, global::System.Nullable<global::System.DateTime> shootWatchStartTime)
		{
			return RALDERIA_dbo_Entities_Instance.spPrebayVanGetTripMetrics(locationID, shootWatchStartTime);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.dbo_spVehicleWorkOrderItemSelectOpenByVehicleIDLocationID_Result> dbo_spVehicleWorkOrderItemSelectOpenByVehicleIDLocationID(global::System.Nullable<int> vehicleID, global::System.Nullable<int> locationID)
		{
			return RALDERIA_dbo_Entities_Instance.dbo_spVehicleWorkOrderItemSelectOpenByVehicleIDLocationID(vehicleID, locationID);
		}


		public global::System.Data.Objects.ObjectResult<global::System.Nullable<decimal>> spPrebayVanCycleDetailInsert(global::System.Nullable<int> prebayVanCycleHeaderID, global::System.String driver, global::System.Nullable<global::System.DateTime> driverScanDateTime, global::System.String latitude, global::System.String longitude, global::System.Nullable<int> prebayCycleDriverExceptionID, global::System.String vIN)
		{
			return RALDERIA_dbo_Entities_Instance.spPrebayVanCycleDetailInsert(prebayVanCycleHeaderID, driver, driverScanDateTime, latitude, longitude, prebayCycleDriverExceptionID, vIN);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::System.Nullable<decimal>> spPrebayVanCycleHeaderInsert(global::System.String vanID, global::System.Nullable<global::System.DateTime> tripSubmissionTime, global::System.String latitude, global::System.String longitude, global::System.String vanDriver, global::System.Nullable<int> locationID, global::System.String deviceID, global::System.Nullable<global::System.DateTime> workDate, global::System.Nullable<int> weatherOptionID, global::System.Nullable<int> exceptionCommentID)
		{
			return RALDERIA_dbo_Entities_Instance.spPrebayVanCycleHeaderInsert(vanID, tripSubmissionTime, latitude, longitude, vanDriver, locationID, deviceID, workDate, weatherOptionID, exceptionCommentID);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spPrebayLogFetchForDashboardByPrebayCycle_Result> spPrebayLogFetchForDashboardByPrebayCycle(global::System.Nullable<int> cycleHeaderID)
		{
			return RALDERIA_dbo_Entities_Instance.spPrebayLogFetchForDashboardByPrebayCycle(cycleHeaderID);
		}
		
		
		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spInspectionMissingByArrivalSearch_Result> spInspectionMissingByArrivalSearch(global::System.Nullable<int> customerID, global::System.Nullable<int> locationID, global::System.Nullable<global::System.DateTime> fromDate, global::System.Nullable<global::System.DateTime> toDate, global::System.Nullable<int> searchType)
		{
			return RALDERIA_dbo_Entities_Instance.spInspectionMissingByArrivalSearch(customerID, locationID, fromDate, toDate, searchType);
		}


		public global::System.Data.Objects.ObjectResult<global::Melsabex.RALDERIA.EltaVik.Entity.spClaimFetch_Result> spClaimFetch(global::System.Nullable<int> claimID)
		{
			return RALDERIA_dbo_Entities_Instance.spClaimFetch(claimID);
		}

        #endregion

    }
}

#pragma warning restore 1591

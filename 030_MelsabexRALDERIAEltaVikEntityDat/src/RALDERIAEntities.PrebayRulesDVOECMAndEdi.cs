/*
 * Presents one RALDERIAEntities surface over four separate entity contexts by forwarding each
 * stored-procedure method to a matching member. The dbo calls go to
 * RALDERIA_dbo_Entities_Instance, the DVO calls to RALDERIA_DVO_Entities_Instance, the ECM calls
 * to RALDERIA_ECM_Entities_Instance and the edi calls to RALDERIA_edi_Entities_Instance. Every
 * method passes its arguments through in the same order and returns the target's ObjectResult
 * unchanged. The wrapper adds no validation, conversion, caching or transaction handling, so
 * callers see the target's handling of nulls and failures directly. An Entity Framework
 * ObjectResult can be enumerated only once, so a caller that needs the rows twice should first
 * copy them, for example with ToList.
 */
using System;
using Melsabex.RALDERIA.EltaVik.Entity;
using System.Data.Objects;

namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    public partial class RALDERIAEntities : IDisposable
    {

        #region RALDERIA_dbo_Entities

        /// <summary>
        /// Takes the whole claim record in one call, twenty values in all. This layer does not fill
        /// omitted fields from the stored claim: a null given for any argument is passed on as
        /// null. totalPaid and totalPaidUSD are separate decimals, and no conversion between them
        /// happens here.
        /// </summary>
        public ObjectResult<Nullable<int>> spClaimUpdateEF(Nullable<int> claimID, Nullable<int> claimStatusID, Nullable<int> claimPaymentStatusID, Nullable<int> claimServiceProviderID, Nullable<System.DateTime> approvalDate, Nullable<System.DateTime> paidDate, Nullable<System.DateTime> deniedDate, string reasonDenied, Nullable<int> locationID, Nullable<bool> submitClaim, Nullable<int> customerStatusID, Nullable<decimal> totalPaid, string checkNumber, Nullable<System.DateTime> processedDate, Nullable<int> claimReasonIDPaid, Nullable<int> claimReasonIDDenied, string comment, Nullable<System.DateTime> inspectionDate, string subrogatedInvoiceNumber, Nullable<decimal> totalPaidUSD)
        {
            // Forwards positionally, so the argument list must stay in the same order as the
            // target's signature. Swapping two adjacent string or Nullable<DateTime> arguments
            // would still compile.
            return RALDERIA_dbo_Entities_Instance.spClaimUpdateEF(claimID, claimStatusID, claimPaymentStatusID, claimServiceProviderID, approvalDate, paidDate, deniedDate, reasonDenied, locationID, submitClaim, customerStatusID, totalPaid, checkNumber, processedDate, claimReasonIDPaid, claimReasonIDDenied, comment, inspectionDate, subrogatedInvoiceNumber, totalPaidUSD);
        }

        /// <summary>
        /// vINList travels as one string, and splitting it into VINs is left to the target, so the
        /// caller must build it in the form the procedure reads. pFDFlag is a string, not a bool.
        /// The user and event-source arguments are passed as given.
        /// </summary>
        public ObjectResult<MB_spVehicleInventoryBulkUpdatePFDFlag_Result> MB_spVehicleInventoryBulkUpdatePFDFlag(string vINList, string pFDFlag, Nullable<int> userID, string userName, Nullable<int> eventSourceID, Nullable<int> eventSourceRecordID, Nullable<int> manufacturerID)
        {
            return RALDERIA_dbo_Entities_Instance.MB_spVehicleInventoryBulkUpdatePFDFlag(vINList, pFDFlag, userID, userName, eventSourceID, eventSourceRecordID, manufacturerID);
        }

        /// <summary>
        /// Neither key is checked for null here, so whether a null key matches nothing or
        /// everything is decided by the procedure.
        /// </summary>
        public ObjectResult<dbo_spIDMLocationFetchByRALDERIALocationIDAndIDMCompanyID_Result> dbo_spIDMLocationFetchByRALDERIALocationIDAndIDMCompanyID(Nullable<int> locationID, Nullable<int> companyID)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spIDMLocationFetchByRALDERIALocationIDAndIDMCompanyID(locationID, companyID);
        }

        /// <summary>
        /// Yields a sequence of nullable ints rather than the deleted rule. A caller wanting one
        /// value takes the first element and must handle an empty result.
        /// </summary>
        public ObjectResult<Nullable<int>> spPreBayRuleDelete_EF(Nullable<int> preBayRuleID)
        {
            return RALDERIA_dbo_Entities_Instance.spPreBayRuleDelete_EF(preBayRuleID);
        }

        /// <summary>
        /// Looks up a single rule by its own id. The next method fetches all rules of a group, and
        /// each returns its own result type.
        /// </summary>
        public ObjectResult<spPreBayRuleFetch_Result> spPreBayRuleFetch(Nullable<int> preBayRuleID)
        {
            return RALDERIA_dbo_Entities_Instance.spPreBayRuleFetch(preBayRuleID);
        }

        public ObjectResult<spPreBayRuleFetchByPreBayRuleGroupID_Result> spPreBayRuleFetchByPreBayRuleGroupID(Nullable<int> preBayRuleGroupID)
        {
            return RALDERIA_dbo_Entities_Instance.spPreBayRuleFetchByPreBayRuleGroupID(preBayRuleGroupID);
        }

        /// <summary>
        /// Returns group rows, not rules. Use spPreBayRuleFetchByPreBayRuleGroupID to get the rules
        /// inside a group.
        /// </summary>
        public ObjectResult<spPreBayRuleGroupFetch_Result> spPreBayRuleGroupFetch(Nullable<int> preBayRuleGroupID)
        {
            return RALDERIA_dbo_Entities_Instance.spPreBayRuleGroupFetch(preBayRuleGroupID);
        }

        /// <summary>
        /// Takes no filter, so the whole result set comes back in one enumeration.
        /// </summary>
        public ObjectResult<spPreBayRuleGroupFetchAll_Result> spPreBayRuleGroupFetchAll()
        {
            return RALDERIA_dbo_Entities_Instance.spPreBayRuleGroupFetchAll();
        }

        /// <summary>
        /// Differs from spPreBayRuleGroupFetchByLocationID below in casing ("Prebay") and in result
        /// type. The two are separate procedures, and their rows are not interchangeable.
        /// </summary>
        public ObjectResult<spPrebayRuleGroupFetchAllByLocationID_Result> spPrebayRuleGroupFetchAllByLocationID(Nullable<int> locationID)
        {
            return RALDERIA_dbo_Entities_Instance.spPrebayRuleGroupFetchAllByLocationID(locationID);
        }

        /// <summary>
        /// Returns Nullable&lt;decimal&gt;, while the matching update returns Nullable&lt;int&gt;.
        /// A caller storing the value as int must cast it, e.g. (int)42m gives 42. An explicit
        /// decimal-to-int cast throws OverflowException for values beyond int.MaxValue.
        /// </summary>
        public ObjectResult<Nullable<decimal>> spPreBayRuleGroupInsert_EF(string name, string description, Nullable<int> locationID, Nullable<int> carrierID)
        {
            return RALDERIA_dbo_Entities_Instance.spPreBayRuleGroupInsert_EF(name, description, locationID, carrierID);
        }

        /// <summary>
        /// Takes the group id first, then the same four fields in the same order as the insert, so
        /// both calls can share argument-building code.
        /// </summary>
        public ObjectResult<Nullable<int>> spPreBayRuleGroupUpdate_EF(Nullable<int> preBayRuleGroupID, string name, string description, Nullable<int> locationID, Nullable<int> carrierID)
        {
            return RALDERIA_dbo_Entities_Instance.spPreBayRuleGroupUpdate_EF(preBayRuleGroupID, name, description, locationID, carrierID);
        }

        /// <summary>
        /// vINMask and wildcard are plain strings with no pattern checking here. priority is not
        /// range-checked, and beginDate is not compared with endDate, so a range ending before it
        /// starts is passed on as is.
        /// </summary>
        public ObjectResult<Nullable<decimal>> spPreBayRuleInsert_EF(Nullable<int> preBayRuleGroupID, Nullable<bool> active, Nullable<int> priority, string vINMask, string productionStatus, string routeCode, string dealerCode, Nullable<System.DateTime> beginDate, Nullable<System.DateTime> endDate, Nullable<int> userID, string wildcard)
        {
            return RALDERIA_dbo_Entities_Instance.spPreBayRuleInsert_EF(preBayRuleGroupID, active, priority, vINMask, productionStatus, routeCode, dealerCode, beginDate, endDate, userID, wildcard);
        }

        /// <summary>
        /// Mirrors the insert with preBayRuleID placed first, for twelve arguments in total. Keep
        /// the two signatures in step when adding a field.
        /// </summary>
        public ObjectResult<Nullable<int>> spPreBayRuleUpdate_EF(Nullable<int> preBayRuleID, Nullable<int> preBayRuleGroupID, Nullable<bool> active, Nullable<int> priority, string vINMask, string productionStatus, string routeCode, string dealerCode, Nullable<System.DateTime> beginDate, Nullable<System.DateTime> endDate, Nullable<int> userID, string wildcard)
        {
            return RALDERIA_dbo_Entities_Instance.spPreBayRuleUpdate_EF(preBayRuleID, preBayRuleGroupID, active, priority, vINMask, productionStatus, routeCode, dealerCode, beginDate, endDate, userID, wildcard);
        }

        /// <summary>
        /// Distinct from spPrebayRuleGroupFetchAllByLocationID above. Pick by the result type the
        /// caller consumes.
        /// </summary>
        public ObjectResult<spPreBayRuleGroupFetchByLocationID_Result> spPreBayRuleGroupFetchByLocationID(Nullable<int> locationID)
        {
            return RALDERIA_dbo_Entities_Instance.spPreBayRuleGroupFetchByLocationID(locationID);
        }

        /// <summary>
        /// As in the bulk flag update, the VIN list is one caller-built string that this method
        /// neither parses nor checks.
        /// </summary>
        public ObjectResult<spVehicleFleetFetchByVINList_Result> spVehicleFleetFetchByVINList(string vINList)
        {
            return RALDERIA_dbo_Entities_Instance.spVehicleFleetFetchByVINList(vINList);
        }

        /// <summary>
        /// Both prebayRuleID and prebayRuleGroupID are nullable and unchecked, so this layer does
        /// not require either to be set. The returned value is a nullable decimal.
        /// </summary>
        public ObjectResult<Nullable<decimal>> spParkZoneRowBayRuleChangeLogInsert(Nullable<int> parkZoneRowBayID, Nullable<int> parkZoneRowID, string actionDescription, Nullable<int> userID, Nullable<int> prebayRuleID, Nullable<int> prebayRuleGroupID)
        {
            return RALDERIA_dbo_Entities_Instance.spParkZoneRowBayRuleChangeLogInsert(parkZoneRowBayID, parkZoneRowID, actionDescription, userID, prebayRuleID, prebayRuleGroupID);
        }

        /// <summary>
        /// period is independent of the date range. No check here that startDate precedes endDate.
        /// </summary>
        public ObjectResult<dbo_spSelrozoDeMexicoWholeSaleReport_Result> dbo_spSelrozoDeMexicoWholeSaleReport(Nullable<System.DateTime> startDate, Nullable<System.DateTime> endDate, Nullable<int> period)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spSelrozoDeMexicoWholeSaleReport(startDate, endDate, period);
        }

        /// <summary>
        /// Yields nullable ints as a sequence. A caller expecting one id should take the first
        /// element and handle both an empty result and a null element.
        /// </summary>
        public ObjectResult<Nullable<int>> dbo_spLoadVehicleIDSelectByVehicleIDDestinationIDTransportationModeID(Nullable<int> vehicleID, Nullable<int> destinationID, Nullable<int> transportationModeID)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spLoadVehicleIDSelectByVehicleIDDestinationIDTransportationModeID(vehicleID, destinationID, transportationModeID);
        }

        #endregion

        #region RALDERIA_DVO_Entities

        /// <summary>
        /// From here on, each call goes to RALDERIA_DVO_Entities_Instance rather than the dbo
        /// instance. The id list in xMLIntList is one caller-built string that this method passes
        /// on unread.
        /// </summary>
        public ObjectResult<dvo_spGetDVOVehiclesFromDVOVehicleIDs_Result> dvo_spGetDVOVehiclesFromDVOVehicleIDs(string xMLIntList)
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spGetDVOVehiclesFromDVOVehicleIDs(xMLIntList);
        }

        /// <summary>
        /// Applies one set of six values to every vehicle named in the list, in a single call. Each
        /// value, including nulls, is passed as given.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spUpdateMiscDataOnDVOVehiclesInIDList(string xMLIntList, string postRepairSignOff, Nullable<System.DateTime> repairsCompleted, Nullable<System.DateTime> initialInspectionRequested, string repairInspectionNotes, string damageDescriptionApparentCause, string railRampCode)
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spUpdateMiscDataOnDVOVehiclesInIDList(xMLIntList, postRepairSignOff, repairsCompleted, initialInspectionRequested, repairInspectionNotes, damageDescriptionApparentCause, railRampCode);
        }

        /// <summary>
        /// Name matching rules, such as exact or partial match and case, belong to the procedure.
        /// This method adds no trimming.
        /// </summary>
        public ObjectResult<dvo_spGetCustomerByName_Result> dvo_spGetCustomerByName(string name)
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spGetCustomerByName(name);
        }

        /// <summary>
        /// Any of the three identifiers may be null, including the Guid. Every combination is
        /// forwarded, and the procedure decides which ones it uses.
        /// </summary>
        public ObjectResult<dvo_spGetDVOVehicleMatch_Result> dvo_spGetDVOVehicleMatch(Nullable<int> dvoVehicleID, Nullable<int> vehicleID, Nullable<System.Guid> externalAssignmentGuid)
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spGetDVOVehicleMatch(dvoVehicleID, vehicleID, externalAssignmentGuid);
        }

        /// <summary>
        /// One of two category lookups: this one uses damage category text, and
        /// dvo_spGetDVOCategoryFromCategoryID uses the numeric id. Their result types differ.
        /// </summary>
        public ObjectResult<dvo_spGetDVOCategoryFromDamageCategory_Result> dvo_spGetDVOCategoryFromDamageCategory(string damageCategory)
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spGetDVOCategoryFromDamageCategory(damageCategory);
        }

        /// <summary>
        /// initialTotalEstimate and initialDisclosableValue are strings here. The pre-dispatch
        /// insert below takes initialTotalEstimate as a decimal, so values moved between the two
        /// calls need explicit parsing or formatting.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spUpdateDVOVehicleRecord(Nullable<int> dvoVehicleID, Nullable<int> categoryID, string repairsAuthorized, Nullable<System.DateTime> initialInspectionCompleteDate, string initialTotalEstimate, string initialDisclosableValue, Nullable<System.DateTime> initialInspectionRequested, string apparentCause, Nullable<int> repairingDealer, Nullable<int> rampLocationID)
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spUpdateDVOVehicleRecord(dvoVehicleID, categoryID, repairsAuthorized, initialInspectionCompleteDate, initialTotalEstimate, initialDisclosableValue, initialInspectionRequested, apparentCause, repairingDealer, rampLocationID);
        }

        /// <summary>
        /// Both keys are nullable and forwarded unchecked.
        /// </summary>
        public ObjectResult<dvo_spDVOVehicleFilePathFetchByDVOVehicleIDAndFilePathID_Result> dvo_spDVOVehicleFilePathFetchByDVOVehicleIDAndFilePathID(Nullable<int> dVOVehicleID, Nullable<int> filePathID)
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spDVOVehicleFilePathFetchByDVOVehicleIDAndFilePathID(dVOVehicleID, filePathID);
        }

        /// <summary>
        /// Sends one remark string together with the whole id list in a single call, not one call
        /// per vehicle.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spAddGeneralVINRemarkStringToDVOVehicle(string xMLIntList, string newRemarkString)
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spAddGeneralVINRemarkStringToDVOVehicle(xMLIntList, newRemarkString);
        }

        public ObjectResult<dvo_spGetDVOCategoryFromCategoryID_Result> dvo_spGetDVOCategoryFromCategoryID(Nullable<int> categoryID)
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spGetDVOCategoryFromCategoryID(categoryID);
        }

        /// <summary>
        /// Fifty-two positional arguments, with long runs of the same type: strings,
        /// Nullable&lt;int&gt; and Nullable&lt;DateTime&gt;. A misordered pair compiles silently.
        /// Each monetary string has its own currency id argument, and formPerparedBy and preparedBy
        /// are separate values.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spDVOVehicleInsertEF(Nullable<int> vehicleID, Nullable<int> rampLocationID, Nullable<int> categoryID, Nullable<int> dVOStatusID, string railCarNumber, string damageDescription, string apparentCause, Nullable<bool> damageBeforeUnload, string railCarrierAcknowledge, Nullable<bool> during, Nullable<bool> after, Nullable<bool> yardDamage, string rampOperatorAcknowledge, Nullable<int> repairingDealer, string repairOrderNumber, string formPerparedBy, string haulawayProNumber, string manager, Nullable<System.DateTime> initialInspectionRequested, string repairsAuthorized, Nullable<System.DateTime> initialInspectionCompletedDate, Nullable<System.DateTime> vehicleForwardedToRepairDate, Nullable<System.DateTime> repairsCompletedDate, Nullable<System.DateTime> returnedToRampDate, Nullable<System.DateTime> shippedDate, string copiesForwarded, string remarks, Nullable<int> carrier, string carrierSignature, Nullable<int> repairTypeID, string vehicleValue, Nullable<System.DateTime> auctionSoldDate, Nullable<int> auctionSiteID, string initialTotalEstimate, string initialDisclosableValue, string supplementalEstimate, string supplementalDisclosableValue, string repairStatus, string repairInspectionNotes, Nullable<bool> actofGod, Nullable<int> beginVehicleEventID, string preparedBy, Nullable<int> customerID, Nullable<System.DateTime> titleReceivedDate, Nullable<bool> supportsLossOfSaleClaim, Nullable<int> vehicleValueCurrencyID, Nullable<int> initialTotalEstimateCurrencyID, Nullable<int> initialDisclosableValueCurrencyID, Nullable<int> supplementalEstimateCurrencyID, Nullable<int> supplementalDisclosableValueCurrencyID, Nullable<System.DateTime> closedDate, Nullable<System.Guid> externalAssignmentGuid)
        {
            // The forwarded list must match the signature order exactly. Adding a parameter means
            // editing both lists together.
            return RALDERIA_DVO_Entities_Instance.dvo_spDVOVehicleInsertEF(vehicleID, rampLocationID, categoryID, dVOStatusID, railCarNumber, damageDescription, apparentCause, damageBeforeUnload, railCarrierAcknowledge, during, after, yardDamage, rampOperatorAcknowledge, repairingDealer, repairOrderNumber, formPerparedBy, haulawayProNumber, manager, initialInspectionRequested, repairsAuthorized, initialInspectionCompletedDate, vehicleForwardedToRepairDate, repairsCompletedDate, returnedToRampDate, shippedDate, copiesForwarded, remarks, carrier, carrierSignature, repairTypeID, vehicleValue, auctionSoldDate, auctionSiteID, initialTotalEstimate, initialDisclosableValue, supplementalEstimate, supplementalDisclosableValue, repairStatus, repairInspectionNotes, actofGod, beginVehicleEventID, preparedBy, customerID, titleReceivedDate, supportsLossOfSaleClaim, vehicleValueCurrencyID, initialTotalEstimateCurrencyID, initialDisclosableValueCurrencyID, supplementalEstimateCurrencyID, supplementalDisclosableValueCurrencyID, closedDate, externalAssignmentGuid);
        }

        /// <summary>
        /// year and every address part are strings, while initialTotalEstimate is a decimal. Dates
        /// and ids are nullable and unchecked, so partial records reach the procedure as given.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spICMSCommandPreDispatchInsert(Nullable<int> iCMSCommandTypeID, Nullable<int> dVOVehicleID, Nullable<int> customerID, Nullable<System.DateTime> initialInspectionRequested, string damageCategoryField, string repairsAuthorizedBy, Nullable<System.DateTime> inspectedDate, Nullable<decimal> initialTotalEstimate, string repairingDealer, string railRampCode, string railRampLocation, string railRampState, string vIN, string year, string make, string model, string color, string vehicleLocationName, string vehicleLocationAddress1, string vehicleLocationAddress2, string vehicleLocationCity, string vehicleLocationState, string vehicleLocationZip, Nullable<System.DateTime> dateOfLoss, string damageDescriptionApparentCause, string postRepairSignOffPerson, Nullable<System.DateTime> completedDate, string repairInspectionNotes)
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spICMSCommandPreDispatchInsert(iCMSCommandTypeID, dVOVehicleID, customerID, initialInspectionRequested, damageCategoryField, repairsAuthorizedBy, inspectedDate, initialTotalEstimate, repairingDealer, railRampCode, railRampLocation, railRampState, vIN, year, make, model, color, vehicleLocationName, vehicleLocationAddress1, vehicleLocationAddress2, vehicleLocationCity, vehicleLocationState, vehicleLocationZip, dateOfLoss, damageDescriptionApparentCause, postRepairSignOffPerson, completedDate, repairInspectionNotes);
        }

        /// <summary>
        /// Returns Nullable&lt;decimal&gt;, so a caller using the result as an int id needs an
        /// explicit cast that can overflow.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dvo_spICMSDispatchCommandInsert(Nullable<int> partnerID, Nullable<int> iCMSCommandPreDispatchID)
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spICMSDispatchCommandInsert(partnerID, iCMSCommandPreDispatchID);
        }

        /// <summary>
        /// Marking a dispatch complete is a separate call from marking a pre-dispatch dispatched.
        /// Nothing here enforces the order of the two.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spICMSDispatchCommandMarkComplete(Nullable<int> iCMSDispatchCommandID)
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spICMSDispatchCommandMarkComplete(iCMSDispatchCommandID);
        }

        /// <summary>
        /// Filters on both partner and DVO vehicle, and either may be null.
        /// </summary>
        public ObjectResult<dvo_spICMSGetDispatchedByPartnerIDAndDVOVehicleID_Result> dvo_spICMSGetDispatchedByPartnerIDAndDVOVehicleID(Nullable<int> partnerID, Nullable<int> dvoVehicleID)
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spICMSGetDispatchedByPartnerIDAndDVOVehicleID(partnerID, dvoVehicleID);
        }

        /// <summary>
        /// The result type carries the suffix Result2, and callers must bind to that exact type.
        /// </summary>
        public ObjectResult<dvo_spICMSGetDispatchedDVOVehiclePartnerCombinations_Result2> dvo_spICMSGetDispatchedDVOVehiclePartnerCombinations()
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spICMSGetDispatchedDVOVehiclePartnerCombinations();
        }

        public ObjectResult<dvo_spICMSGetPartnerCustomerCommandSet_Result> dvo_spICMSGetPartnerCustomerCommandSet(Nullable<int> customerID)
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spICMSGetPartnerCustomerCommandSet(customerID);
        }

        /// <summary>
        /// Returns only command ids. The next method returns full command rows for the same purpose
        /// when more columns are needed.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spICMSGetUndispatchedCommandIDs()
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spICMSGetUndispatchedCommandIDs();
        }

        public ObjectResult<dvo_spICMSGetUndispatchedCommands_Result> dvo_spICMSGetUndispatchedCommands()
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spICMSGetUndispatchedCommands();
        }

        /// <summary>
        /// Takes a pre-dispatch id, not a dispatch id. Both are Nullable&lt;int&gt;, so mixing them
        /// up compiles.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spICMSCommandPreDispatchMarkDispatched(Nullable<int> iCMSCommandPreDispatchID)
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spICMSCommandPreDispatchMarkDispatched(iCMSCommandPreDispatchID);
        }

        public ObjectResult<dvo_spICMSGetAssemblyInformation_Result> dvo_spICMSGetAssemblyInformation(Nullable<int> componentID)
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spICMSGetAssemblyInformation(componentID);
        }

        /// <summary>
        /// Filters on partner and customer together, and either may be null.
        /// </summary>
        public ObjectResult<dvo_spICMSGetAssemblyComponentIDsFromPartnerCustomer_Result> dvo_spICMSGetAssemblyComponentIDsFromPartnerCustomer(Nullable<int> icmsPartnerID, Nullable<int> customerID)
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spICMSGetAssemblyComponentIDsFromPartnerCustomer(icmsPartnerID, customerID);
        }


        /// <summary>
        /// Yields nullable ints as a sequence. Read the first element and treat an empty result
        /// separately from a null value.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spICMSQueueRequired(Nullable<int> customerID)
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spICMSQueueRequired(customerID);
        }

        /// <summary>
        /// Sets error text on a pre-dispatch record, while the next method sets it on a dispatched
        /// record. Both ids are Nullable&lt;int&gt;, so passing the wrong kind compiles.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spICMSCommandPreDispatchSetErrorText(Nullable<int> preDispatchID, string text)
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spICMSCommandPreDispatchSetErrorText(preDispatchID, text);
        }

        public ObjectResult<Nullable<int>> dvo_spICMSDispatchedCommandsSetErrorText(Nullable<int> dispatchID, string text)
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spICMSDispatchedCommandsSetErrorText(dispatchID, text);
        }

        /// <summary>
        /// A null Guid is forwarded as is, and this layer does not decide whether that clears the
        /// stored value.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spUpdateDVOVehicleExternalAssignmentGuid(Nullable<int> dvoVehicleID, Nullable<System.Guid> externalAssignmentGuid)
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spUpdateDVOVehicleExternalAssignmentGuid(dvoVehicleID, externalAssignmentGuid);
        }

        /// <summary>
        /// Returns the new log value as Nullable&lt;decimal&gt;, but
        /// dvo_spICMSPopulateLogEntryException takes logID as Nullable&lt;int&gt;. The caller casts
        /// between them, e.g. 1234m becomes 1234, and values beyond int.MaxValue throw
        /// OverflowException.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dvo_spICMSCreateLogEntry(string methodName, string parameters)
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spICMSCreateLogEntry(methodName, parameters);
        }

        /// <summary>
        /// The error, exception and inner-exception texts are all separate strings, passed as
        /// given, and may each be null.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spICMSPopulateLogEntryException(Nullable<int> logID, string errorMessage, string exceptionMessage, string stackTrace, string innerExceptionMessage, string innerExceptionStackTrace)
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spICMSPopulateLogEntryException(logID, errorMessage, exceptionMessage, stackTrace, innerExceptionMessage, innerExceptionStackTrace);
        }

        /// <summary>
        /// The dispatched list and the pre-dispatch list below are separate fetches with separate
        /// result types.
        /// </summary>
        public ObjectResult<dvo_spICMSGetDispatchedWhineList_Result> dvo_spICMSGetDispatchedWhineList()
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spICMSGetDispatchedWhineList();
        }

        public ObjectResult<dvo_spICMSGetPreDispatchWhineList_Result> dvo_spICMSGetPreDispatchWhineList()
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spICMSGetPreDispatchWhineList();
        }

        /// <summary>
        /// date is nullable and forwarded unchanged, and no current time is supplied here.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spICMSSetDispatchedWhineDate(Nullable<int> dispatchedID, Nullable<System.DateTime> date)
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spICMSSetDispatchedWhineDate(dispatchedID, date);
        }

        /// <summary>
        /// The parameter is named dispatchedID but goes to the pre-dispatch procedure, so pass the
        /// id kind that procedure expects.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spICMSSetPreDispatchWhineDate(Nullable<int> dispatchedID, Nullable<System.DateTime> date)
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spICMSSetPreDispatchWhineDate(dispatchedID, date);
        }

        /// <summary>
        /// Filters by user and manufacturer, and both may be null.
        /// </summary>
        public ObjectResult<dvo_spDVORepairLocationFetch_Result> dvo_spDVORepairLocationFetch(Nullable<int> userID, Nullable<int> manufacturerID)
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spDVORepairLocationFetch(userID, manufacturerID);
        }

        /// <summary>
        /// Returns child locations under the given parent. The hierarchy itself is built with
        /// dvo_spDVOChildLocationInsert.
        /// </summary>
        public ObjectResult<dvo_spDVOLocationSelectChildLocations_Result> dvo_spDVOLocationSelectChildLocations(Nullable<int> locationID, Nullable<int> manufacturerID)
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spDVOLocationSelectChildLocations(locationID, manufacturerID);
        }

        public ObjectResult<dvo_spDVOLocationFetchByLocationID_Result> dvo_spDVOLocationFetchByLocationID(Nullable<int> locationID)
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spDVOLocationFetchByLocationID(locationID);
        }

        /// <summary>
        /// Deletion is a single call, and this layer does not remove child links first.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spDVOLocationDelete(Nullable<int> locationID)
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spDVOLocationDelete(locationID);
        }

        /// <summary>
        /// Parent and child are both Nullable&lt;int&gt;, so a swapped pair compiles and is
        /// forwarded unchanged.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spDVOChildLocationInsert(Nullable<int> dVOParentLocationID, Nullable<int> dVOChildLocationID)
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spDVOChildLocationInsert(dVOParentLocationID, dVOChildLocationID);
        }

        /// <summary>
        /// Takes only the location id, and this layer supplies no other fields.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spDVOLocationInsert(Nullable<int> locationID)
        {
            return RALDERIA_DVO_Entities_Instance.dvo_spDVOLocationInsert(locationID);
        }

        #endregion

        #region RALDERIA_ECM_Entities

        /// <summary>
        /// Calls in this group go to RALDERIA_ECM_Entities_Instance. This method and the VIN lookup
        /// below return different result types.
        /// </summary>
        public ObjectResult<ECM_spVehicleBatchXrefFetchByVehicleID_Result> ECM_spVehicleBatchXrefFetchByVehicleID(Nullable<int> vehicleID)
        {
            return RALDERIA_ECM_Entities_Instance.ECM_spVehicleBatchXrefFetchByVehicleID(vehicleID);
        }

        /// <summary>
        /// Returns Nullable&lt;decimal&gt;, so an int caller needs an explicit cast.
        /// </summary>
        public ObjectResult<Nullable<decimal>> ECM_spVehicleBatchXrefInsert(Nullable<int> vehicleID, Nullable<int> batchID)
        {
            return RALDERIA_ECM_Entities_Instance.ECM_spVehicleBatchXrefInsert(vehicleID, batchID);
        }

        public ObjectResult<ECM_spVehicleBatchXrefFetchByVIN_Result> ECM_spVehicleBatchXrefFetchByVIN(string vIN)
        {
            return RALDERIA_ECM_Entities_Instance.ECM_spVehicleBatchXrefFetchByVIN(vIN);
        }

        /// <summary>
        /// One cross-reference fetch keyed by report id. The next method uses inspection id, with
        /// its own result type.
        /// </summary>
        public ObjectResult<ecm_sp21ReportFileXRefFetchByReportID_Result> ecm_sp21ReportFileXRefFetchByReportID(Nullable<int> reportID)
        {
            return RALDERIA_ECM_Entities_Instance.ecm_sp21ReportFileXRefFetchByReportID(reportID);
        }

        public ObjectResult<ecm_sp21ReportFileXRefFetchByInspectionID_Result> ecm_sp21ReportFileXRefFetchByInspectionID(Nullable<int> inspectionID)
        {
            return RALDERIA_ECM_Entities_Instance.ecm_sp21ReportFileXRefFetchByInspectionID(inspectionID);
        }


        #endregion

        #region RALDERIA_edi_Entities

        /// <summary>
        /// Calls in this group go to RALDERIA_edi_Entities_Instance. The acknowledgement fetch and
        /// the header fetch below are separate procedures with separate result types.
        /// </summary>
        public ObjectResult<edi_spTalvedex926HeaderAckFetchUnsent_Result> edi_spTalvedex926HeaderAckFetchUnsent(Nullable<int> customerID)
        {
            return RALDERIA_edi_Entities_Instance.edi_spTalvedex926HeaderAckFetchUnsent(customerID);
        }

        public ObjectResult<edi_spTalvedex926HeaderFetchUnsent_Result> edi_spTalvedex926HeaderFetchUnsent(Nullable<int> customerID)
        {
            return RALDERIA_edi_Entities_Instance.edi_spTalvedex926HeaderFetchUnsent(customerID);
        }

        /// <summary>
        /// The ack-date stamp, the stage-date stamp and the error update are each separate calls
        /// keyed only by claimID. Nothing here ties them together or orders them.
        /// </summary>
        public ObjectResult<Nullable<int>> edi_spTalvedex926StageAckDateUpdate(Nullable<int> claimID)
        {
            return RALDERIA_edi_Entities_Instance.edi_spTalvedex926StageAckDateUpdate(claimID);
        }

        public ObjectResult<Nullable<int>> edi_spTalvedex926StageDateUpdate(Nullable<int> claimID)
        {
            return RALDERIA_edi_Entities_Instance.edi_spTalvedex926StageDateUpdate(claimID);
        }

        /// <summary>
        /// errorMessage is forwarded as given, including null.
        /// </summary>
        public ObjectResult<Nullable<int>> edi_spTalvedex926StageErrorUpdate(Nullable<int> claimID, string errorMessage)
        {
            return RALDERIA_edi_Entities_Instance.edi_spTalvedex926StageErrorUpdate(claimID, errorMessage);
        }

        public ObjectResult<edi_spTalvedex926DetailFetchByClaimID_Result> edi_spTalvedex926DetailFetchByClaimID(Nullable<int> claimID)
        {
            return RALDERIA_edi_Entities_Instance.edi_spTalvedex926DetailFetchByClaimID(claimID);
        }

        /// <summary>
        /// Takes no filter and returns every row the procedure reports as unprocessed, in one
        /// enumeration.
        /// </summary>
        public ObjectResult<edi_spBelviriaBillableLoadVehicleFetchUnprocessedRows_Result> edi_spBelviriaBillableLoadVehicleFetchUnprocessedRows()
        {
            return RALDERIA_edi_Entities_Instance.edi_spBelviriaBillableLoadVehicleFetchUnprocessedRows();
        }

        /// <summary>
        /// The date argument is named stagedDate here and is forwarded unchanged. No current time
        /// is substituted for a null.
        /// </summary>
        public ObjectResult<Nullable<int>> edi_spBelviriaBillableLoadVehicleUpdateCopiedToAccountingDate(Nullable<int> loadVehicleID, Nullable<System.DateTime> stagedDate)
        {
            return RALDERIA_edi_Entities_Instance.edi_spBelviriaBillableLoadVehicleUpdateCopiedToAccountingDate(loadVehicleID, stagedDate);
        }

        /// <summary>
        /// Prefix and number are separate strings. The count arrives as a sequence of nullable
        /// ints, so take the first element and handle an empty result.
        /// </summary>
        public ObjectResult<Nullable<int>> edi_spTalvedexShippingDocumentSelectVINCountOnShipper(string shipperPrefix, string shipperNumber)
        {
            return RALDERIA_edi_Entities_Instance.edi_spTalvedexShippingDocumentSelectVINCountOnShipper(shipperPrefix, shipperNumber);
        }

        #endregion


    }
}

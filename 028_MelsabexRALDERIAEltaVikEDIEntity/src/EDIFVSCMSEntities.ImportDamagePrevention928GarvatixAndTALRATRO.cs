/*
 * Exposes stored-procedure calls as members of the EDIFVSCMSEntities partial class. Each is a
 * one-line pass-through that hands its arguments, unchanged and in the same order, to the
 * same-named method on EDIFVSCMS_Import_Entities_Instance and returns that ObjectResult as is. No
 * state is kept here beyond that shared instance. Some insert results become parent keys for later
 * calls: the damage header insert feeds the damage detail insert, and the TALRATRO header result
 * is taken by the 911 and 915 inserts. Select calls return typed rows, often limited by a
 * maxRetryCount.
 */
using System;
using System.Data.Objects;
using Melsabex.RALDERIA.EltaVik.EDI.Entity;

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    public partial class EDIFVSCMSEntities : IDisposable
    {
        #region Stored Procedures

        /// <summary>
        /// The result is typed decimal?, but import_spDamagePrevention928DetailStageInsert takes
        /// damagePrevention928HeaderStageID as int?, so the caller must convert the value before
        /// linking a detail row. For example, reading 1234m gives (int?)1234. Converting a decimal
        /// above int.MaxValue throws OverflowException, whether by explicit cast or by
        /// Convert.ToInt32.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spDamagePrevention928HeaderStageInsert(Nullable<int> eDIPartnerID, string interChangeSenderID, string interchangeControlNumber, string inspectionAgency, Nullable<System.DateTime> inspectionDate, string surveyType, string rampCode, string cityName, string state, string inspectorIdentityCode, string identificationCodeQualifier, string inspectionLocationCode, string deckPositionCode, string senderCode, string sCAC, string equipmentInitial, string equipmentNumber, Nullable<System.DateTime> railroadWaybillDate, string sealStatusCode, string carTypeCode, string vIN, string dealerCode, string routeCode, string bayLocation, string automotiveManufacturersCode, string factoryCarOrderNumber, string vesselStowageLocation, Nullable<int> importBatchID, string applicationReceiverCode, string interchangeDate, string interchangeTime, string transactionSetControlNumber, string applicationSenderCode, string dataInterchangeControlNumber)
        {
            // An ObjectResult can be enumerated only once, and a second enumeration throws
            // InvalidOperationException. Read the value with FirstOrDefault or similar and keep
            // it. FirstOrDefault returns null both for an empty result and for a row that holds
            // null, so the two cases cannot be told apart.
            return EDIFVSCMS_Import_Entities_Instance.import_spDamagePrevention928HeaderStageInsert(eDIPartnerID, interChangeSenderID, interchangeControlNumber, inspectionAgency, inspectionDate, surveyType, rampCode, cityName, state, inspectorIdentityCode, identificationCodeQualifier, inspectionLocationCode, deckPositionCode, senderCode, sCAC, equipmentInitial, equipmentNumber, railroadWaybillDate, sealStatusCode, carTypeCode, vIN, dealerCode, routeCode, bayLocation, automotiveManufacturersCode, factoryCarOrderNumber, vesselStowageLocation, importBatchID, applicationReceiverCode, interchangeDate, interchangeTime, transactionSetControlNumber, applicationSenderCode, dataInterchangeControlNumber);
        }

        /// <summary>
        /// Each call takes one damage area code, type and severity. A header with several damaged
        /// areas therefore needs one call per area, each passing the same
        /// damagePrevention928HeaderStageID.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spDamagePrevention928DetailStageInsert(Nullable<int> damagePrevention928HeaderStageID, string damageAreaCode, string damageAreaType, string damageSeverityCode)
        {
            // A null header key is forwarded as null, and nothing here checks it before the call.
            return EDIFVSCMS_Import_Entities_Instance.import_spDamagePrevention928DetailStageInsert(damagePrevention928HeaderStageID, damageAreaCode, damageAreaType, damageSeverityCode);
        }

        /// <summary>
        /// Returns int? values rather than a typed row. To a caller using FirstOrDefault, a lookup
        /// with no match looks the same as a match that yields null. sPLC and companyID are
        /// forwarded exactly as given, including null.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spGetNonDealerLocationBySPLCEF(string sPLC, Nullable<int> companyID)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spGetNonDealerLocationBySPLCEF(sPLC, companyID);
        }

        /// <summary>
        /// Takes the same int? header key type that import_spDamagePrevention928DetailStageInsert
        /// takes. Rows staged there can be read back with that key as
        /// import_spDamagePrevention928DetailStageSelectByHeaderID_Result.
        /// </summary>
        public ObjectResult<import_spDamagePrevention928DetailStageSelectByHeaderID_Result> import_spDamagePrevention928DetailStageSelectByHeaderID(Nullable<int> damagePrevention928HeaderStageID)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spDamagePrevention928DetailStageSelectByHeaderID(damagePrevention928HeaderStageID);
        }

        /// <summary>
        /// Every field except eDIImportBatchID is a string, including postalCode and
        /// sourceCodeDate. Nothing here parses, trims or checks them, so any formatting has to be
        /// settled before the call.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spGMAddressStageInsert(Nullable<int> eDIImportBatchID, string sellingSourceCode, string businessAssociateCode, string bussinessFunctionCode, string addressTypeCode, string sellingSourceDescription, string addressTypeDescription, string addressLine1, string addressLine2, string streetName, string pOBoxNumber, string cityName, string fIPSCountyName, string postalSTEquivalentCode, string postalSTEquivalentDescription, string postalCode, string iSOAlpha2CountryCode, string countryShortName, string iSOCountryName, string sPLC, string standardPointLocationCity, string standardPointLocationCounty, string demandArea, string sourceCodeDate)
        {
            // The arguments are positional and nearly all strings. Swapping two neighbours, such
            // as addressLine1 and addressLine2, still compiles but stages the values in the wrong
            // places, so keep this list in exactly the signature's order.
            return EDIFVSCMS_Import_Entities_Instance.import_spGMAddressStageInsert(eDIImportBatchID, sellingSourceCode, businessAssociateCode, bussinessFunctionCode, addressTypeCode, sellingSourceDescription, addressTypeDescription, addressLine1, addressLine2, streetName, pOBoxNumber, cityName, fIPSCountyName, postalSTEquivalentCode, postalSTEquivalentDescription, postalCode, iSOAlpha2CountryCode, countryShortName, iSOCountryName, sPLC, standardPointLocationCity, standardPointLocationCounty, demandArea, sourceCodeDate);
        }

        /// <summary>
        /// Starts with the same eDIImportBatchID, sellingSourceCode, businessAssociateCode and
        /// bussinessFunctionCode as import_spGMAddressStageInsert, so an address row and a dealer
        /// row from one import can carry matching values. businessFunctionEffectiveDate and
        /// businessFunctionTerminationDate are strings here, not DateTime?.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spGMDealerStageInsert(Nullable<int> eDIImportBatchID, string sellingSourceCode, string businessAssociateCode, string bussinessFunctionCode, string sellingSourceDescription, string siteCode, string siteNumber, string businessFunctionEffectiveDate, string businessFunctionTerminationDate, string abbreviatedName, string dataBaseAdministratorName, string legalName, string statusCode, string statusDescription, string siteTypeNumber, string siteTypeDescription, string businessAssociateTypeCode, string businessAssociateTypeDescription, string businessTypeCode, string businessTypeDescription, string siteEnterCode, string siteEnterDescription, string languageCode, string languageDescription, string cISCOLocationCode, string gMMANumber, string gMMADescription, string sourceCodeDate)
        {
            // As with the address insert, a swap between any two of the many adjacent string
            // arguments goes unnoticed by the compiler.
            return EDIFVSCMS_Import_Entities_Instance.import_spGMDealerStageInsert(eDIImportBatchID, sellingSourceCode, businessAssociateCode, bussinessFunctionCode, sellingSourceDescription, siteCode, siteNumber, businessFunctionEffectiveDate, businessFunctionTerminationDate, abbreviatedName, dataBaseAdministratorName, legalName, statusCode, statusDescription, siteTypeNumber, siteTypeDescription, businessAssociateTypeCode, businessAssociateTypeDescription, businessTypeCode, businessTypeDescription, siteEnterCode, siteEnterDescription, languageCode, languageDescription, cISCOLocationCode, gMMANumber, gMMADescription, sourceCodeDate);
        }

        /// <summary>
        /// Takes only casperImageID, and a null key is forwarded unchanged.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spCasperImageArchiveImageMsg(Nullable<int> casperImageID)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spCasperImageArchiveImageMsg(casperImageID);
        }

        /// <summary>
        /// Here vinCount, eTD and eTA are strings and totalVINCount is int?.
        /// import_spGarvatixTripStartStageInsert takes vinCount as int? and eTA as DateTime?, so
        /// values carried from this call to that one must be parsed first. For example, vinCount
        /// "8" becomes 8, and text that does not parse must become null or be rejected.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spGarvatixLoadAllocationStageInsert(string vIN, string loadNumber, string tripNumber, string origin, string destination, string driver, string eTD, string eTA, string equipment, string loadPosition, string vinCount, Nullable<int> importBatchID, Nullable<int> totalVINCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spGarvatixLoadAllocationStageInsert(vIN, loadNumber, tripNumber, origin, destination, driver, eTD, eTA, equipment, loadPosition, vinCount, importBatchID, totalVINCount);
        }

        /// <summary>
        /// Records arrival as DateTime? and melsaBexLoadID as a string. vIN, loadNumber and
        /// tripNumber have the same names and string type across all three Garvatix inserts.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spGarvatixTripCompleteStageInsert(string vIN, string loadNumber, string tripNumber, Nullable<System.DateTime> arrival, string equipment, string melsaBexLoadID, Nullable<int> importBatchID)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spGarvatixTripCompleteStageInsert(vIN, loadNumber, tripNumber, arrival, equipment, melsaBexLoadID, importBatchID);
        }

        /// <summary>
        /// departure and eTA are DateTime? here, so a source timestamp that cannot be parsed must
        /// become null or be rejected before this call; it cannot be passed through as text.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spGarvatixTripStartStageInsert(string vIN, string loadNumber, string tripNumber, Nullable<System.DateTime> departure, string equipment, Nullable<int> vinCount, Nullable<int> importBatchID, Nullable<System.DateTime> eTA)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spGarvatixTripStartStageInsert(vIN, loadNumber, tripNumber, departure, equipment, vinCount, importBatchID, eTA);
        }

        /// <summary>
        /// Returns decimal?, like the damage-prevention inserts, not int?. A caller keeping the
        /// value as int must convert it, and converting a value past int.MaxValue throws
        /// OverflowException.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spTalvedex520StageInsert(Nullable<int> eDIImportBatchID, string transmissionType, string sCAC, string originSPLC, string destinationSPLC, string billOfLading, Nullable<System.DateTime> arrivalDepartureDate, string railcar, string railcarType, string wayBill, Nullable<System.DateTime> wayBillDate, string vIN, string originRouteCode, string destinationRouteCode, string vON, string dealerCode)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spTalvedex520StageInsert(eDIImportBatchID, transmissionType, sCAC, originSPLC, destinationSPLC, billOfLading, arrivalDepartureDate, railcar, railcarType, wayBill, wayBillDate, vIN, originRouteCode, destinationRouteCode, vON, dealerCode);
        }

        /// <summary>
        /// maxRetryCount is forwarded unchanged, including null. Rows come back as
        /// import_spTalvedex520StageSelectUnprocessed_Result and, like every ObjectResult here, can
        /// be enumerated only once.
        /// </summary>
        public ObjectResult<import_spTalvedex520StageSelectUnprocessed_Result> import_spTalvedex520StageSelectUnprocessed(Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spTalvedex520StageSelectUnprocessed(maxRetryCount);
        }

        /// <summary>
        /// Looks up by railEDICode and locationType and yields int? values. Take the first value
        /// once and keep it, because the result cannot be read a second time.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spTalvedex520StageRALDERIALoadLocationsSelect(string railEDICode, string locationType)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spTalvedex520StageRALDERIALoadLocationsSelect(railEDICode, locationType);
        }

        /// <summary>
        /// maxRetryCount is the only filter passed, and rows come back as
        /// import_spGMDealerAddressSelectUnprocessed_Result.
        /// </summary>
        public ObjectResult<import_spGMDealerAddressSelectUnprocessed_Result> import_spGMDealerAddressSelectUnprocessed(Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spGMDealerAddressSelectUnprocessed(maxRetryCount);
        }

        /// <summary>
        /// Takes every parameter of import_spDamagePrevention928HeaderStageInsert, in the same
        /// order, then the three damage fields of the detail insert plus dQCReprocessCount,
        /// damageCause and damageClaim. One call therefore stages a flat record with one damage
        /// area, and no header key is taken. Like the header insert, it returns decimal?.
        /// </summary>
        public ObjectResult<Nullable<decimal>> import_spDamagePrevention928StageInsert(Nullable<int> eDIPartnerID, string interChangeSenderID, string interchangeControlNumber, string inspectionAgency, Nullable<System.DateTime> inspectionDate, string surveyType, string rampCode, string cityName, string state, string inspectorIdentityCode, string identificationCodeQualifier, string inspectionLocationCode, string deckPositionCode, string senderCode, string sCAC, string equipmentInitial, string equipmentNumber, Nullable<System.DateTime> railroadWaybillDate, string sealStatusCode, string carTypeCode, string vIN, string dealerCode, string routeCode, string bayLocation, string automotiveManufacturersCode, string factoryCarOrderNumber, string vesselStowageLocation, Nullable<int> importBatchID, string applicationReceiverCode, string interchangeDate, string interchangeTime, string transactionSetControlNumber, string applicationSenderCode, string dataInterchangeControlNumber, string damageAreaCode, string damageAreaType, string damageSeverityCode, Nullable<int> dQCReprocessCount, string damageCause, string damageClaim)
        {
            // This forward is positional over 40 arguments. Adding or reordering a parameter means
            // changing the signature and this call together, because a shift among the string
            // parameters would still compile.
            return EDIFVSCMS_Import_Entities_Instance.import_spDamagePrevention928StageInsert(eDIPartnerID, interChangeSenderID, interchangeControlNumber, inspectionAgency, inspectionDate, surveyType, rampCode, cityName, state, inspectorIdentityCode, identificationCodeQualifier, inspectionLocationCode, deckPositionCode, senderCode, sCAC, equipmentInitial, equipmentNumber, railroadWaybillDate, sealStatusCode, carTypeCode, vIN, dealerCode, routeCode, bayLocation, automotiveManufacturersCode, factoryCarOrderNumber, vesselStowageLocation, importBatchID, applicationReceiverCode, interchangeDate, interchangeTime, transactionSetControlNumber, applicationSenderCode, dataInterchangeControlNumber, damageAreaCode, damageAreaType, damageSeverityCode, dQCReprocessCount, damageCause, damageClaim);
        }

        /// <summary>
        /// Filters on both eDIPartnerID and maxRetryCount. The other unprocessed selects here take
        /// maxRetryCount alone.
        /// </summary>
        public ObjectResult<import_spDamagePrevention928StageSelectUnprocessed_Result> import_spDamagePrevention928StageSelectUnprocessed(Nullable<int> eDIPartnerID, Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spDamagePrevention928StageSelectUnprocessed(eDIPartnerID, maxRetryCount);
        }

        /// <summary>
        /// Stages one ASN record under a header from import_spTALRATROHeaderStageInsert. That header
        /// must be staged first so that its key can be passed in as talraTroHeaderStageID.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spTALRATRO904ASNStageInsert(Nullable<int> talraTroHeaderStageID, string actionCode, string vIN, string modelYear, string orderSellingDivision, string vON, Nullable<System.DateTime> dispatchDateTime, string routeCodeCurrent, string routeCodeNext, string sCACofNextRoute, string engineeringModelNo, string dealerSellingDiv, string dealerCode, string equipmentType, string railcarNumber, string carrierReference, string vehiclePosition, string originSCAC, string customerClass, string holdStorageIndicator, string marketingPackageCode, string marketSmartPackCode, string paintOptionCode, string cXDFlag, Nullable<System.DateTime> vTIMSDateTime, string optionCount, string vehicleOptions)
        {
            // The int? result is what the type 2, 3 and 4 inserts take as aSNStageID. optionCount
            // and vehicleOptions are single strings here, while the type 2 and 3 inserts spread
            // options over numbered type/code pairs.
            return EDIFVSCMS_Import_Entities_Instance.import_spTALRATRO904ASNStageInsert(talraTroHeaderStageID, actionCode, vIN, modelYear, orderSellingDivision, vON, dispatchDateTime, routeCodeCurrent, routeCodeNext, sCACofNextRoute, engineeringModelNo, dealerSellingDiv, dealerCode, equipmentType, railcarNumber, carrierReference, vehiclePosition, originSCAC, customerClass, holdStorageIndicator, marketingPackageCode, marketSmartPackCode, paintOptionCode, cXDFlag, vTIMSDateTime, optionCount, vehicleOptions);
        }

        /// <summary>
        /// Stages type-2 option pairs against an ASN row from import_spTALRATRO904ASNStageInsert. It
        /// takes exactly 22 type/code pairs in fixed positions. Fewer options means passing null or
        /// empty values for the unused slots, and more than 22 cannot be sent in one call.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spTALRATRO904ASNType2StageInsert(Nullable<int> aSNStageID, string actionCode, string vIN, string modelYear, string orderSellingDivision, string vON, string optionType1, string optionCode1, string optionType2, string optionCode2, string optionType3, string optionCode3, string optionType4, string optionCode4, string optionType5, string optionCode5, string optionType6, string optionCode6, string optionType7, string optionCode7, string optionType8, string optionCode8, string optionType9, string optionCode9, string optionType10, string optionCode10, string optionType11, string optionCode11, string optionType12, string optionCode12, string optionType13, string optionCode13, string optionType14, string optionCode14, string optionType15, string optionCode15, string optionType16, string optionCode16, string optionType17, string optionCode17, string optionType18, string optionCode18, string optionType19, string optionCode19, string optionType20, string optionCode20, string optionType21, string optionCode21, string optionType22, string optionCode22)
        {
            // Slots are positional: option n goes in optionTypen and optionCoden, so three options
            // fill pairs 1 to 3. Shifting one argument moves every later option into the wrong
            // slot without any compile error.
            return EDIFVSCMS_Import_Entities_Instance.import_spTALRATRO904ASNType2StageInsert(aSNStageID, actionCode, vIN, modelYear, orderSellingDivision, vON, optionType1, optionCode1, optionType2, optionCode2, optionType3, optionCode3, optionType4, optionCode4, optionType5, optionCode5, optionType6, optionCode6, optionType7, optionCode7, optionType8, optionCode8, optionType9, optionCode9, optionType10, optionCode10, optionType11, optionCode11, optionType12, optionCode12, optionType13, optionCode13, optionType14, optionCode14, optionType15, optionCode15, optionType16, optionCode16, optionType17, optionCode17, optionType18, optionCode18, optionType19, optionCode19, optionType20, optionCode20, optionType21, optionCode21, optionType22, optionCode22);
        }

        /// <summary>
        /// Holds up to 20 long option pairs, two fewer than the type 2 insert's 22, and also takes
        /// a string optionCount that the type 2 insert lacks. The count and the filled pairs are
        /// passed independently, and nothing here keeps them in agreement.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spTALRATRO904ASNType3StageInsert(Nullable<int> aSNStageID, string actionCode, string vIN, string modelYear, string orderSellingDivision, string vON, string optionCount, string longOptionType1, string longOptionCode1, string longOptionType2, string longOptionCode2, string longOptionType3, string longOptionCode3, string longOptionType4, string longOptionCode4, string longOptionType5, string longOptionCode5, string longOptionType6, string longOptionCode6, string longOptionType7, string longOptionCode7, string longOptionType8, string longOptionCode8, string longOptionType9, string longOptionCode9, string longOptionType10, string longOptionCode10, string longOptionType11, string longOptionCode11, string longOptionType12, string longOptionCode12, string longOptionType13, string longOptionCode13, string longOptionType14, string longOptionCode14, string longOptionType15, string longOptionCode15, string longOptionType16, string longOptionCode16, string longOptionType17, string longOptionCode17, string longOptionType18, string longOptionCode18, string longOptionType19, string longOptionCode19, string longOptionType20, string longOptionCode20)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spTALRATRO904ASNType3StageInsert(aSNStageID, actionCode, vIN, modelYear, orderSellingDivision, vON, optionCount, longOptionType1, longOptionCode1, longOptionType2, longOptionCode2, longOptionType3, longOptionCode3, longOptionType4, longOptionCode4, longOptionType5, longOptionCode5, longOptionType6, longOptionCode6, longOptionType7, longOptionCode7, longOptionType8, longOptionCode8, longOptionType9, longOptionCode9, longOptionType10, longOptionCode10, longOptionType11, longOptionCode11, longOptionType12, longOptionCode12, longOptionType13, longOptionCode13, longOptionType14, longOptionCode14, longOptionType15, longOptionCode15, longOptionType16, longOptionCode16, longOptionType17, longOptionCode17, longOptionType18, longOptionCode18, longOptionType19, longOptionCode19, longOptionType20, longOptionCode20);
        }

        /// <summary>
        /// All three type inserts start with the same fields in the same order: aSNStageID,
        /// actionCode, vIN, modelYear, orderSellingDivision and vON. This one adds only
        /// vesselBookingNumber and vesselName.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spTALRATRO904ASNType4StageInsert(Nullable<int> aSNStageID, string actionCode, string vIN, string modelYear, string orderSellingDivision, string vON, string vesselBookingNumber, string vesselName)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spTALRATRO904ASNType4StageInsert(aSNStageID, actionCode, vIN, modelYear, orderSellingDivision, vON, vesselBookingNumber, vesselName);
        }

        /// <summary>
        /// Stages one dealer-change event under a header key from
        /// import_spTALRATROHeaderStageInsert.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spTALRATRO908DealerChangeStageInsert(Nullable<int> talraTroHeaderStageID, string eventType, string sCACRequestToCode, string cDLCode, string vIN, Nullable<System.DateTime> requestDateTime, string inTransitPending, string reasonCode, string route, string sCACHandling, string sellingDivision, string dealerCode)
        {
            // requestDateTime is the only DateTime? field. inTransitPending, reasonCode, route and
            // the codes are strings forwarded unchanged.
            return EDIFVSCMS_Import_Entities_Instance.import_spTALRATRO908DealerChangeStageInsert(talraTroHeaderStageID, eventType, sCACRequestToCode, cDLCode, vIN, requestDateTime, inTransitPending, reasonCode, route, sCACHandling, sellingDivision, dealerCode);
        }

        /// <summary>
        /// Takes a pickup block and a delivery block of the same shape: selling division, dealer
        /// code, CDL, name, street, city, state, contact name, contact phone and date/time. It also
        /// takes numberOfVINs and a single vIN per call. numberOfVINs is forwarded as given and is
        /// not compared with anything here.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spTALRATRO911SpecialMoveStageInsert(Nullable<int> talraTroHeaderStageID, string actionCode, string sCAC, string requestNumber, Nullable<System.DateTime> requestDate, string rateQualifier, string pickUpSellingDivision, string pickUpDealerCode, string pickUpCDL, string pickUpName, string pickUpStreet, string pickUpCity, string pickUpState, string pickUpContactName, string pickUpContactPhoneNumber, Nullable<System.DateTime> pickUpDateTime, string deliverySellingDivision, string deliveryDealerCode, string deliveryCDL, string deliveryName, string deliveryStreet, string deliveryCity, string deliveryState, string deliveryContactName, string deliveryContactPhoneNumber, Nullable<System.DateTime> deliveryDateTime, Nullable<int> numberOfVINs, string vIN, string remarks)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spTALRATRO911SpecialMoveStageInsert(talraTroHeaderStageID, actionCode, sCAC, requestNumber, requestDate, rateQualifier, pickUpSellingDivision, pickUpDealerCode, pickUpCDL, pickUpName, pickUpStreet, pickUpCity, pickUpState, pickUpContactName, pickUpContactPhoneNumber, pickUpDateTime, deliverySellingDivision, deliveryDealerCode, deliveryCDL, deliveryName, deliveryStreet, deliveryCity, deliveryState, deliveryContactName, deliveryContactPhoneNumber, deliveryDateTime, numberOfVINs, vIN, remarks);
        }

        /// <summary>
        /// acceptRejectFlag and errorWarningCode are strings passed through as is, with no check
        /// against a set of allowed values.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spTALRATRO915ACKStageInsert(Nullable<int> talraTroHeaderStageID, string eventType, string sCAC, string cDL, string requestNumber, string vIN, Nullable<System.DateTime> dateTime, string acceptRejectFlag, string errorWarningCode)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spTALRATRO915ACKStageInsert(talraTroHeaderStageID, eventType, sCAC, cDL, requestNumber, vIN, dateTime, acceptRejectFlag, errorWarningCode);
        }

        /// <summary>
        /// The int? result is the talraTroHeaderStageID that the 904, 908, 911 and 915 inserts
        /// take. If a null result goes unchecked, it is forwarded to them as null.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spTALRATROHeaderStageInsert(string senderID, string receiverID, string transactionType, Nullable<System.DateTime> transactionDate, Nullable<int> eDIImportBatchID)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spTALRATROHeaderStageInsert(senderID, receiverID, transactionType, transactionDate, eDIImportBatchID);
        }

        /// <summary>
        /// maxRetryCount is the only argument, and rows come back typed as
        /// import_spGeneric417RailCarSelectUnprocessedRecords_Result.
        /// </summary>
        public ObjectResult<import_spGeneric417RailCarSelectUnprocessedRecords_Result> import_spGeneric417RailCarSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spGeneric417RailCarSelectUnprocessedRecords(maxRetryCount);
        }

        /// <summary>
        /// Every parameter except eDIBatchID is a string, including departureDate, releaseDate,
        /// waybillDate, weight and tareWeight. Dates, times and numbers must therefore already be
        /// text when passed, and nothing here converts or checks them.
        /// </summary>
        public ObjectResult<Nullable<int>> import_spGeneric417RailCarStageInsert(string transactionSetPurposeCode, string transportationMethodTypeCode, string shipmentMethodOfPayment, string standardCarrierAlphaCode, string weightUnitCode, string shipmentQualifier, string sectionSevenCode, string shipmentWeightCode, string billingCode, string referenceIdentificationQualifier, string referenceIdentification, string departureDate, string departureTime, string departureTimeCode, string releaseDate, string releaseTime, string releaseTimeCode, string equipmentInitial, string equipmentNumber, string weight, string waybillNumber, string waybillDate, string originStationFreightStationAccountingCode, string originStationCityName, string originStationStateOrProvinceCode, string originStationSPLC, string destinationStationFreightStationAccountingCode, string destinationStationCityName, string destinationStationStateOrProvince, string destinationStationSPLC, string shipperName, string shipperIdentificationCodeQualifier, string shipperIdentificationCode, string shipperAddress, string shipperCityName, string shipperStateOrProvinceCode, string shipperPostalCode, string shipperLocationQualifier, string shipperLocationIdentifier, string shipperContactFunctionCode, string shipperCommunicationNumberQualifier, string shipperCommunicationNumber, string consigneeName, string consigneeIdentificationCodeQualifier, string consigneeIdentificationCode, string consigneeAddress, string consigneeCityName, string consigneeStateOrProvince, string consigneePostalCode, string consigneeLocationQualifier, string consigneeLocationIdentifier, string consigneeContactFunctionCode, string consigneeCommunicationNumberQualifier, string consigneeCommunicationNumber, string pFName, string pFIdentificationCodeQualifier, string pFIdentificationCode, string pFAddress, string pFCityName, string pFStateOrProvince, string pFPostalCode, string pFLocationQualifier, string pFLocationIdentifier, string pFContactFunctionCode, string pFCommunicationNumberQualifier, string pFCommunicationNumber, string shipFromName, string shipFromIdentificationCodeQualifier, string shipFromIdentificationCode, string shipFromAddress, string shipFromCityName, string shipFromStateOrProvince, string shipFromPostalCode, string shipFromLocationQualifier, string shipFromLocationIdentifier, string shipFromContactFunctionCode, string shipFromCommunicationNumberQualifier, string shipFromCommunicationNumber, string ultimateConsigneeName, string ultimateConsigneeIdentificationCodeQualifier, string ultimateConsigneeIdentificationCode, string ultimateConsigneeAddress, string ultimateConsigneeCityName, string ultimateConsigneeStateOrProvince, string ultimateConsigneePostalCode, string ultimateConsigneeLocationQualifier, string ultimateConsigneeLocationIdentifier, string ultimateConsigneeContactFunctionCode, string ultimateConsigneeCommunicationNumberQualifier, string ultimateConsigneeCommunicationNumber, string routeStandardCarrierAlphaCode, string routingSequenceCode, string ladingLineItemNumber, string ladingDescription, string referenceIdQualifier, string referenceIdentifier, string tariffAgencyCode, string issuingCarrierIdentifier, string weightQualifier, string tareWeight, string equipmentDescriptionCode, string equipmentLength, string tareQualifierCode, string carTypeCode, Nullable<int> eDIBatchID)
        {
            // The shipper, consignee, pF, shipFrom and ultimateConsignee blocks each repeat the
            // same twelve fields in the same order. An edit to one block must be mirrored in both
            // the signature and this call to keep every later position aligned.
            return EDIFVSCMS_Import_Entities_Instance.import_spGeneric417RailCarStageInsert(transactionSetPurposeCode, transportationMethodTypeCode, shipmentMethodOfPayment, standardCarrierAlphaCode, weightUnitCode, shipmentQualifier, sectionSevenCode, shipmentWeightCode, billingCode, referenceIdentificationQualifier, referenceIdentification, departureDate, departureTime, departureTimeCode, releaseDate, releaseTime, releaseTimeCode, equipmentInitial, equipmentNumber, weight, waybillNumber, waybillDate, originStationFreightStationAccountingCode, originStationCityName, originStationStateOrProvinceCode, originStationSPLC, destinationStationFreightStationAccountingCode, destinationStationCityName, destinationStationStateOrProvince, destinationStationSPLC, shipperName, shipperIdentificationCodeQualifier, shipperIdentificationCode, shipperAddress, shipperCityName, shipperStateOrProvinceCode, shipperPostalCode, shipperLocationQualifier, shipperLocationIdentifier, shipperContactFunctionCode, shipperCommunicationNumberQualifier, shipperCommunicationNumber, consigneeName, consigneeIdentificationCodeQualifier, consigneeIdentificationCode, consigneeAddress, consigneeCityName, consigneeStateOrProvince, consigneePostalCode, consigneeLocationQualifier, consigneeLocationIdentifier, consigneeContactFunctionCode, consigneeCommunicationNumberQualifier, consigneeCommunicationNumber, pFName, pFIdentificationCodeQualifier, pFIdentificationCode, pFAddress, pFCityName, pFStateOrProvince, pFPostalCode, pFLocationQualifier, pFLocationIdentifier, pFContactFunctionCode, pFCommunicationNumberQualifier, pFCommunicationNumber, shipFromName, shipFromIdentificationCodeQualifier, shipFromIdentificationCode, shipFromAddress, shipFromCityName, shipFromStateOrProvince, shipFromPostalCode, shipFromLocationQualifier, shipFromLocationIdentifier, shipFromContactFunctionCode, shipFromCommunicationNumberQualifier, shipFromCommunicationNumber, ultimateConsigneeName, ultimateConsigneeIdentificationCodeQualifier, ultimateConsigneeIdentificationCode, ultimateConsigneeAddress, ultimateConsigneeCityName, ultimateConsigneeStateOrProvince, ultimateConsigneePostalCode, ultimateConsigneeLocationQualifier, ultimateConsigneeLocationIdentifier, ultimateConsigneeContactFunctionCode, ultimateConsigneeCommunicationNumberQualifier, ultimateConsigneeCommunicationNumber, routeStandardCarrierAlphaCode, routingSequenceCode, ladingLineItemNumber, ladingDescription, referenceIdQualifier, referenceIdentifier, tariffAgencyCode, issuingCarrierIdentifier, weightQualifier, tareWeight, equipmentDescriptionCode, equipmentLength, tareQualifierCode, carTypeCode, eDIBatchID);
        }

        /// <summary>
        /// Takes generic417RailCarStageID as int?, the same type
        /// import_spGeneric417RailCarStageInsert returns. The insert's value, once read from its
        /// ObjectResult, can be passed straight in to read the staged rows back.
        /// </summary>
        public ObjectResult<import_spGeneric417RailCarStageSelectByID_Result> import_spGeneric417RailCarStageSelectByID(Nullable<int> generic417RailCarStageID)
        {
            return EDIFVSCMS_Import_Entities_Instance.import_spGeneric417RailCarStageSelectByID(generic417RailCarStageID);
        }

        #endregion
    }
}

/*
 * Declares flat data holders, each made only of public auto-properties with no methods,
 * constructors or validation, so an instance simply carries one record's values between whatever
 * code fills it and whatever code reads it. The types do not reference each other or share state,
 * and nothing here needs calls in any order. Value-type members that may be absent are declared
 * Nullable<T> and start as null. Plain int and DateTime members start as 0 and DateTime.MinValue,
 * and strings start as null. Several classes repeat the same member list under different type
 * names, so values move between them only by copying property by property.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.EDI.Entity
{
    #region PDI/Carrier Export Data Quality Check Mapper.
    /// <summary>
    /// Exactly five members here are non-nullable value types: fdDqcID, fdStageID, fdDQCEventID,
    /// fdCreateDate and fdDQCReprocessCount. On a fresh instance they read 0 or DateTime.MinValue
    /// instead of null, so on these five alone a caller cannot tell an unset value from a real
    /// zero. The first 22 members match the first 22 of the drive-away shapes in name and type.
    /// </summary>
    public class dqc_spInventoryStageFetchByAuthorizationID_Result
    {
        public int fdDqcID { get; set; }
        public int fdStageID { get; set; }
        public Nullable<int> fdCasperSourceID { get; set; }
        public Nullable<int> fdEventSourceID { get; set; }
        public Nullable<int> fdLocationID { get; set; }
        public Nullable<System.DateTime> fdWorkDate { get; set; }
        public Nullable<int> fdShift { get; set; }
        public string fdOperator { get; set; }
        public Nullable<System.DateTime> fdEventDate { get; set; }
        /// <summary>
        /// Declared as a nullable decimal, so fractional values are kept exactly and null stays
        /// distinct from 0m; code that needs a plain decimal must pick a fallback, for example
        /// GetValueOrDefault() turns null into 0m.
        /// </summary>
        public Nullable<decimal> fdTZOffset { get; set; }
        public Nullable<int> fdEventTypeID { get; set; }
        public Nullable<int> fdAuthorizationRequestID { get; set; }
        public Nullable<int> fdCorrectedStageID { get; set; }
        /// <summary>
        /// A plain int here, but int? in the OEM and damage-prevention shapes. Copying from those
        /// shapes into this one needs .Value or GetValueOrDefault(). .Value throws
        /// InvalidOperationException when the source is null, while GetValueOrDefault() quietly
        /// writes 0.
        /// </summary>
        public int fdDQCEventID { get; set; }
        public string fdDQCExplanation { get; set; }
        /// <summary>
        /// A non-nullable DateTime here, unlike the nullable fdCreateDate of the OEM and
        /// damage-prevention shapes, so an instance that was never assigned reports
        /// DateTime.MinValue instead of null.
        /// </summary>
        public System.DateTime fdCreateDate { get; set; }
        public Nullable<int> fdParentID { get; set; }
        public Nullable<int> fdAuthorizationID { get; set; }
        /// <summary>
        /// A three-state flag: true, false or null. A test such as fdMarkForDelete == true treats
        /// null the same as false, while fdMarkForDelete != false treats null as true, so the
        /// chosen comparison decides how unset rows are handled.
        /// </summary>
        public Nullable<bool> fdMarkForDelete { get; set; }
        public Nullable<bool> fdIsModified { get; set; }
        public Nullable<int> fdReasonCategoryID { get; set; }
        public string fdErrorMsg { get; set; }
        public string fdVinToken { get; set; }
        public Nullable<int> fdParkZoneID { get; set; }
        public string fdBayLocation { get; set; }
        public Nullable<int> fdStatusID { get; set; }
        /// <summary>
        /// A plain int that starts at 0. Incrementing it from 2 gives 3, and from a fresh instance
        /// gives 1, because there is no null state here as there is in the nullable counters of
        /// other shapes.
        /// </summary>
        public int fdDQCReprocessCount { get; set; }
    }
    #endregion

    #region OEM Damage Data Quality Check Mapper.

    /// <summary>
    /// Its key is spelled fdDQCID, while the other two OEM shapes use fdDqcID. C# member names are
    /// case-sensitive, so code written against one shape does not compile against the other without
    /// changing that name. Its members are also listed in a different order: fdParentID comes
    /// before fdCreateDate, and fdCreateDate sits near the end. This does not affect access by
    /// property name.
    /// </summary>
    public class dqc_spGMOEMStageFetchByID_Result
    {
        public int fdDQCID { get; set; }
        public int fdStageID { get; set; }
        public string fdVIN { get; set; }
        public string fdDealerCode { get; set; }
        public string fdSPLC { get; set; }
        public string fdSCAC { get; set; }
        public Nullable<System.DateTime> fdWorkDate { get; set; }
        public string fdAgencySCAC { get; set; }
        public string fdBayLocation { get; set; }
        public string fdSurveyType { get; set; }
        public string fdRailCar { get; set; }
        public string fdUnitPosition { get; set; }
        public string fdArea { get; set; }
        public string fdType { get; set; }
        public string fdSeverity { get; set; }
        public Nullable<int> fdAuthorizationRequestID { get; set; }
        public Nullable<int> fdCorrectedStageID { get; set; }
        /// <summary>
        /// Nullable here, so a null event id is kept as null instead of being forced to 0. Compare
        /// it with a plain int through lifted equality: null == 5 is false and never throws.
        /// </summary>
        public Nullable<int> fdDQCEventID { get; set; }
        public string fdDQCExplanation { get; set; }
        public Nullable<int> fdParentID { get; set; }
        public Nullable<int> fdAuthorizationID { get; set; }
        public Nullable<bool> fdIsModified { get; set; }
        public Nullable<int> fdReasonCategoryID { get; set; }
        /// <summary>
        /// A nullable counter, so the lifted ++ operator keeps null as null. Incrementing null
        /// gives null, and incrementing 2 gives 3. Code that expects the first increment to produce
        /// 1 has to turn null into 0 first, for example with (fdDQCReprocessCount ?? 0) + 1.
        /// </summary>
        public Nullable<int> fdDQCReprocessCount { get; set; }
        /// <summary>
        /// Nullable here, while the inventory and drive-away shapes use a plain DateTime, so
        /// readers of this shape must handle null before calling DateTime members on it.
        /// </summary>
        public Nullable<System.DateTime> fdCreateDate { get; set; }
        public Nullable<bool> fdMarkForDelete { get; set; }
        public string fdErrorMsg { get; set; }
    }

    /// <summary>
    /// Has the same member names, types and order as the by-authorization-request shape below. The
    /// two are still distinct types with no conversion between them, so a list of one cannot be
    /// assigned to a list of the other.
    /// </summary>
    public class dqc_spGMOEMStageFetchByAuthorizationID_Result
    {
        public int fdDqcID { get; set; }
        public int fdStageID { get; set; }
        public string fdVIN { get; set; }
        public string fdDealerCode { get; set; }
        public string fdSPLC { get; set; }
        public string fdSCAC { get; set; }
        public Nullable<System.DateTime> fdWorkDate { get; set; }
        public string fdAgencySCAC { get; set; }
        public string fdBayLocation { get; set; }
        public string fdSurveyType { get; set; }
        public string fdRailCar { get; set; }
        public string fdUnitPosition { get; set; }
        public string fdArea { get; set; }
        public string fdType { get; set; }
        public string fdSeverity { get; set; }
        public Nullable<int> fdAuthorizationRequestID { get; set; }
        public Nullable<int> fdCorrectedStageID { get; set; }
        public Nullable<int> fdDQCEventID { get; set; }
        public string fdDQCExplanation { get; set; }
        public Nullable<System.DateTime> fdCreateDate { get; set; }
        public Nullable<int> fdParentID { get; set; }
        public Nullable<int> fdAuthorizationID { get; set; }
        public Nullable<bool> fdMarkForDelete { get; set; }
        public Nullable<bool> fdIsModified { get; set; }
        public Nullable<int> fdReasonCategoryID { get; set; }
        public string fdErrorMsg { get; set; }
        public Nullable<int> fdDQCReprocessCount { get; set; }
    }

    /// <summary>
    /// Repeats the by-authorization shape above member for member. Keeping the two lists aligned
    /// lets one copy routine be written for either shape by swapping only the type name.
    /// </summary>
    public class dqc_spGMOEMStageFetchByAuthorizationRequestID_Result
    {
        public int fdDqcID { get; set; }
        public int fdStageID { get; set; }
        public string fdVIN { get; set; }
        public string fdDealerCode { get; set; }
        public string fdSPLC { get; set; }
        public string fdSCAC { get; set; }
        public Nullable<System.DateTime> fdWorkDate { get; set; }
        public string fdAgencySCAC { get; set; }
        public string fdBayLocation { get; set; }
        public string fdSurveyType { get; set; }
        public string fdRailCar { get; set; }
        public string fdUnitPosition { get; set; }
        public string fdArea { get; set; }
        public string fdType { get; set; }
        public string fdSeverity { get; set; }
        public Nullable<int> fdAuthorizationRequestID { get; set; }
        public Nullable<int> fdCorrectedStageID { get; set; }
        public Nullable<int> fdDQCEventID { get; set; }
        public string fdDQCExplanation { get; set; }
        public Nullable<System.DateTime> fdCreateDate { get; set; }
        public Nullable<int> fdParentID { get; set; }
        public Nullable<int> fdAuthorizationID { get; set; }
        public Nullable<bool> fdMarkForDelete { get; set; }
        public Nullable<bool> fdIsModified { get; set; }
        public Nullable<int> fdReasonCategoryID { get; set; }
        public string fdErrorMsg { get; set; }
        public Nullable<int> fdDQCReprocessCount { get; set; }
    }

    #endregion

    #region DriveAway Import Data Check Mapper.

    /// <summary>
    /// The four drive-away shapes in this group have identical member names, types and order. Their
    /// first 22 members match the inventory shape exactly. They replace fdVinToken, fdParkZoneID,
    /// fdBayLocation and fdStatusID with fdVIN and with carrier, origin, destination, driver and
    /// plate fields. Changing a member in one of the four without the others breaks any code that
    /// copies between them by name.
    /// </summary>
    public class dqc_spDriveAwayStageFetchByID_Result
    {
        public int fdDqcID { get; set; }
        public int fdStageID { get; set; }
        public Nullable<int> fdCasperSourceID { get; set; }
        public Nullable<int> fdEventSourceID { get; set; }
        public Nullable<int> fdLocationID { get; set; }
        public Nullable<System.DateTime> fdWorkDate { get; set; }
        public Nullable<int> fdShift { get; set; }
        public string fdOperator { get; set; }
        public Nullable<System.DateTime> fdEventDate { get; set; }
        public Nullable<decimal> fdTZOffset { get; set; }
        public Nullable<int> fdEventTypeID { get; set; }
        public Nullable<int> fdAuthorizationRequestID { get; set; }
        public Nullable<int> fdCorrectedStageID { get; set; }
        public int fdDQCEventID { get; set; }
        public string fdDQCExplanation { get; set; }
        public System.DateTime fdCreateDate { get; set; }
        public Nullable<int> fdParentID { get; set; }
        public Nullable<int> fdAuthorizationID { get; set; }
        public Nullable<bool> fdMarkForDelete { get; set; }
        public Nullable<bool> fdIsModified { get; set; }
        public Nullable<int> fdReasonCategoryID { get; set; }
        public string fdErrorMsg { get; set; }
        /// <summary>
        /// Named fdVIN here, while the inventory shape names its string member fdVinToken. Copying
        /// between the two shapes therefore has to map this pair by hand.
        /// </summary>
        public string fdVIN { get; set; }
        /// <summary>
        /// These three ids are nullable, so a record may carry any mix of them. Code that joins on
        /// them has to decide how null matches, because with lifted equality null == null is true,
        /// but null == 4 is false.
        /// </summary>
        public Nullable<int> fdCarrierID { get; set; }
        public Nullable<int> fdOriginLocationID { get; set; }
        public Nullable<int> fdDestinationLocationID { get; set; }
        /// <summary>
        /// A plain int counter that starts at 0. It behaves the same as the inventory shape's
        /// counter and not like the nullable counters of the OEM and damage-prevention shapes.
        /// </summary>
        public int fdDQCReprocessCount { get; set; }
        public string fdDriver { get; set; }
        public string fdPlateNumber { get; set; }
    }

    /// <summary>
    /// Same members, types and order as the drive-away by-ID shape. Only the type name differs.
    /// </summary>
    public class dqc_spDriveAwayStageFetchByAuthorizationID_Result
    {
        public int fdDqcID { get; set; }
        public int fdStageID { get; set; }
        public Nullable<int> fdCasperSourceID { get; set; }
        public Nullable<int> fdEventSourceID { get; set; }
        public Nullable<int> fdLocationID { get; set; }
        public Nullable<System.DateTime> fdWorkDate { get; set; }
        public Nullable<int> fdShift { get; set; }
        public string fdOperator { get; set; }
        public Nullable<System.DateTime> fdEventDate { get; set; }
        public Nullable<decimal> fdTZOffset { get; set; }
        public Nullable<int> fdEventTypeID { get; set; }
        public Nullable<int> fdAuthorizationRequestID { get; set; }
        public Nullable<int> fdCorrectedStageID { get; set; }
        public int fdDQCEventID { get; set; }
        public string fdDQCExplanation { get; set; }
        public System.DateTime fdCreateDate { get; set; }
        public Nullable<int> fdParentID { get; set; }
        public Nullable<int> fdAuthorizationID { get; set; }
        public Nullable<bool> fdMarkForDelete { get; set; }
        public Nullable<bool> fdIsModified { get; set; }
        public Nullable<int> fdReasonCategoryID { get; set; }
        public string fdErrorMsg { get; set; }
        public string fdVIN { get; set; }
        public Nullable<int> fdCarrierID { get; set; }
        public Nullable<int> fdOriginLocationID { get; set; }
        public Nullable<int> fdDestinationLocationID { get; set; }
        public int fdDQCReprocessCount { get; set; }
        public string fdDriver { get; set; }
        public string fdPlateNumber { get; set; }
    }

    /// <summary>
    /// Same members, types and order as the drive-away by-ID shape. Only the type name differs.
    /// </summary>
    public class dqc_spDriveAwayStageFetchByAuthorizationRequestID_Result
    {
        public int fdDqcID { get; set; }
        public int fdStageID { get; set; }
        public Nullable<int> fdCasperSourceID { get; set; }
        public Nullable<int> fdEventSourceID { get; set; }
        public Nullable<int> fdLocationID { get; set; }
        public Nullable<System.DateTime> fdWorkDate { get; set; }
        public Nullable<int> fdShift { get; set; }
        public string fdOperator { get; set; }
        public Nullable<System.DateTime> fdEventDate { get; set; }
        public Nullable<decimal> fdTZOffset { get; set; }
        public Nullable<int> fdEventTypeID { get; set; }
        public Nullable<int> fdAuthorizationRequestID { get; set; }
        public Nullable<int> fdCorrectedStageID { get; set; }
        public int fdDQCEventID { get; set; }
        public string fdDQCExplanation { get; set; }
        public System.DateTime fdCreateDate { get; set; }
        public Nullable<int> fdParentID { get; set; }
        public Nullable<int> fdAuthorizationID { get; set; }
        public Nullable<bool> fdMarkForDelete { get; set; }
        public Nullable<bool> fdIsModified { get; set; }
        public Nullable<int> fdReasonCategoryID { get; set; }
        public string fdErrorMsg { get; set; }
        public string fdVIN { get; set; }
        public Nullable<int> fdCarrierID { get; set; }
        public Nullable<int> fdOriginLocationID { get; set; }
        public Nullable<int> fdDestinationLocationID { get; set; }
        public int fdDQCReprocessCount { get; set; }
        public string fdDriver { get; set; }
        public string fdPlateNumber { get; set; }
    }

    /// <summary>
    /// Same members, types and order as the drive-away by-ID shape. Only the type name differs.
    /// </summary>
    public class dqc_spDriveAwayStageFetchByLocationID_Result
    {
        public int fdDqcID { get; set; }
        public int fdStageID { get; set; }
        public Nullable<int> fdCasperSourceID { get; set; }
        public Nullable<int> fdEventSourceID { get; set; }
        public Nullable<int> fdLocationID { get; set; }
        public Nullable<System.DateTime> fdWorkDate { get; set; }
        public Nullable<int> fdShift { get; set; }
        public string fdOperator { get; set; }
        public Nullable<System.DateTime> fdEventDate { get; set; }
        public Nullable<decimal> fdTZOffset { get; set; }
        public Nullable<int> fdEventTypeID { get; set; }
        public Nullable<int> fdAuthorizationRequestID { get; set; }
        public Nullable<int> fdCorrectedStageID { get; set; }
        public int fdDQCEventID { get; set; }
        public string fdDQCExplanation { get; set; }
        public System.DateTime fdCreateDate { get; set; }
        public Nullable<int> fdParentID { get; set; }
        public Nullable<int> fdAuthorizationID { get; set; }
        public Nullable<bool> fdMarkForDelete { get; set; }
        public Nullable<bool> fdIsModified { get; set; }
        public Nullable<int> fdReasonCategoryID { get; set; }
        public string fdErrorMsg { get; set; }
        public string fdVIN { get; set; }
        public Nullable<int> fdCarrierID { get; set; }
        public Nullable<int> fdOriginLocationID { get; set; }
        public Nullable<int> fdDestinationLocationID { get; set; }
        public int fdDQCReprocessCount { get; set; }
        public string fdDriver { get; set; }
        public string fdPlateNumber { get; set; }
    }

    #endregion

    #region DamagePrevention08/09 Repair Code Data Quality Check Mapper.

    /// <summary>
    /// The widest shape in the document. Its key is spelled fdDQCID, while the two other
    /// damage-prevention shapes use fdDqcID, and its bookkeeping fields come after the inspection
    /// fields instead of before them. fdInspectionDate and fdRailroadWaybillDate are typed
    /// DateTime?, but fdInterchangeDate and fdInterchangeTime are plain strings. This type never
    /// parses or checks those two strings.
    /// </summary>
    public class dqc_spDamagePrevention928StageFetchByID_Result
    {
        public int fdDQCID { get; set; }
        public int fdStageID { get; set; }
        public Nullable<int> fdEDIPartnerID { get; set; }
        public string fdInterchangeSenderID { get; set; }
        public string fdInterchangeControlNumber { get; set; }
        public string fdInspectionAgency { get; set; }
        /// <summary>
        /// Nullable, so a missing date stays null. Ordering records by it with LINQ OrderBy puts
        /// null values first, because Comparer&lt;DateTime?&gt;.Default ranks null below any date.
        /// </summary>
        public Nullable<System.DateTime> fdInspectionDate { get; set; }
        public string fdSurveyType { get; set; }
        public string fdRampCode { get; set; }
        public string fdCityName { get; set; }
        public string fdState { get; set; }
        public string fdInspectorIdentityCode { get; set; }
        public string fdIdentificationCodeQualifier { get; set; }
        public string fdInspectionLocationCode { get; set; }
        public string fdDeckPositionCode { get; set; }
        public string fdSenderCode { get; set; }
        public string fdSCAC { get; set; }
        public string fdEquipmentInitial { get; set; }
        public string fdEquipmentNumber { get; set; }
        public Nullable<System.DateTime> fdRailroadWaybillDate { get; set; }
        public string fdSealStatusCode { get; set; }
        public string fdCarTypeCode { get; set; }
        public string fdVIN { get; set; }
        public string fdDealerCode { get; set; }
        public string fdRouteCode { get; set; }
        public string fdBayLocation { get; set; }
        public string fdAutomotiveManufacturersCode { get; set; }
        public string fdFactoryCarOrderNumber { get; set; }
        public string fdVesselStowageLocation { get; set; }
        public string fdApplicationReceiverCode { get; set; }
        /// <summary>
        /// Kept as text together with fdInterchangeTime. Comparing two records by these needs
        /// parsing first, because string ordering compares character by character: for example, "9"
        /// sorts after "10".
        /// </summary>
        public string fdInterchangeDate { get; set; }
        public string fdInterchangeTime { get; set; }
        public string fdTransactionSetControlNumber { get; set; }
        public string fdApplicationSenderCode { get; set; }
        public string fdDataInterchangeControlNumber { get; set; }
        public string fdDamageAreaCode { get; set; }
        public string fdDamageAreaType { get; set; }
        public string fdDamageSeverityCode { get; set; }
        public Nullable<int> fdAuthorizationRequestID { get; set; }
        public Nullable<int> fdCorrectedStageID { get; set; }
        public Nullable<int> fdDQCEventID { get; set; }
        public string fdDQCExplanation { get; set; }
        public Nullable<int> fdParentID { get; set; }
        public Nullable<int> fdAuthorizationID { get; set; }
        public Nullable<bool> fdIsModified { get; set; }
        public Nullable<int> fdReasonCategoryID { get; set; }
        /// <summary>
        /// A nullable counter, so the lifted ++ keeps null as null. The same care as in the OEM
        /// shape applies before incrementing.
        /// </summary>
        public Nullable<int> fdDQCReprocessCount { get; set; }
        public Nullable<System.DateTime> fdCreateDate { get; set; }
        public Nullable<bool> fdMarkForDelete { get; set; }
        public string fdErrorMsg { get; set; }
        /// <summary>
        /// Placed last among the bookkeeping fields here, while the by-partner and by-location
        /// shapes put fdLocationID third. Only declaration order differs, so access by name is
        /// unaffected.
        /// </summary>
        public Nullable<int> fdLocationID { get; set; }
        public string fdDamageCause { get; set; }
        public string fdDamageClaim { get; set; }
    }

    /// <summary>
    /// Carries the same fields as the by-ID damage-prevention shape, but spells the key fdDqcID and
    /// lists the bookkeeping fields first. Because of the spelling difference, code that reads the
    /// key from both shapes needs one name per shape.
    /// </summary>
    public class dqc_spDamagePrevention928StageFetchByEDIPartnerID_Result
    {
        public int fdDqcID { get; set; }
        public int fdStageID { get; set; }
        public Nullable<int> fdLocationID { get; set; }
        public Nullable<int> fdAuthorizationRequestID { get; set; }
        public Nullable<int> fdCorrectedStageID { get; set; }
        public Nullable<int> fdDQCEventID { get; set; }
        public string fdDQCExplanation { get; set; }
        public Nullable<System.DateTime> fdCreateDate { get; set; }
        public Nullable<int> fdParentID { get; set; }
        public Nullable<int> fdAuthorizationID { get; set; }
        public Nullable<bool> fdMarkForDelete { get; set; }
        public Nullable<bool> fdIsModified { get; set; }
        public Nullable<int> fdReasonCategoryID { get; set; }
        public string fdErrorMsg { get; set; }
        public Nullable<int> fdDQCReprocessCount { get; set; }
        /// <summary>
        /// Nullable, so records without a partner id are kept. Filtering with fdEDIPartnerID ==
        /// someId never selects those null rows, because lifted equality against a non-null value
        /// is false.
        /// </summary>
        public Nullable<int> fdEDIPartnerID { get; set; }
        public string fdInterchangeSenderID { get; set; }
        public string fdInterchangeControlNumber { get; set; }
        public string fdInspectionAgency { get; set; }
        public Nullable<System.DateTime> fdInspectionDate { get; set; }
        public string fdSurveyType { get; set; }
        public string fdRampCode { get; set; }
        public string fdCityName { get; set; }
        public string fdState { get; set; }
        public string fdInspectorIdentityCode { get; set; }
        public string fdIdentificationCodeQualifier { get; set; }
        public string fdInspectionLocationCode { get; set; }
        public string fdDeckPositionCode { get; set; }
        public string fdSenderCode { get; set; }
        public string fdSCAC { get; set; }
        public string fdEquipmentInitial { get; set; }
        public string fdEquipmentNumber { get; set; }
        public Nullable<System.DateTime> fdRailroadWaybillDate { get; set; }
        public string fdSealStatusCode { get; set; }
        public string fdCarTypeCode { get; set; }
        public string fdVIN { get; set; }
        public string fdDealerCode { get; set; }
        public string fdRouteCode { get; set; }
        public string fdBayLocation { get; set; }
        public string fdAutomotiveManufacturersCode { get; set; }
        public string fdFactoryCarOrderNumber { get; set; }
        public string fdVesselStowageLocation { get; set; }
        public string fdApplicationReceiverCode { get; set; }
        public string fdInterchangeDate { get; set; }
        public string fdInterchangeTime { get; set; }
        public string fdTransactionSetControlNumber { get; set; }
        public string fdApplicationSenderCode { get; set; }
        public string fdDataInterchangeControlNumber { get; set; }
        public string fdDamageAreaCode { get; set; }
        public string fdDamageAreaType { get; set; }
        public string fdDamageSeverityCode { get; set; }
        public string fdDamageCause { get; set; }
        public string fdDamageClaim { get; set; }
    }

    /// <summary>
    /// Matches the by-partner shape above in member names, types and order. The two can share copy
    /// logic, differing only in type name.
    /// </summary>
    public class dqc_spDamagePrevention928StageFetchByLocationID_Result
    {
        public int fdDqcID { get; set; }
        public int fdStageID { get; set; }
        public Nullable<int> fdLocationID { get; set; }
        public Nullable<int> fdAuthorizationRequestID { get; set; }
        public Nullable<int> fdCorrectedStageID { get; set; }
        public Nullable<int> fdDQCEventID { get; set; }
        public string fdDQCExplanation { get; set; }
        public Nullable<System.DateTime> fdCreateDate { get; set; }
        public Nullable<int> fdParentID { get; set; }
        public Nullable<int> fdAuthorizationID { get; set; }
        public Nullable<bool> fdMarkForDelete { get; set; }
        public Nullable<bool> fdIsModified { get; set; }
        public Nullable<int> fdReasonCategoryID { get; set; }
        public string fdErrorMsg { get; set; }
        public Nullable<int> fdDQCReprocessCount { get; set; }
        public Nullable<int> fdEDIPartnerID { get; set; }
        public string fdInterchangeSenderID { get; set; }
        public string fdInterchangeControlNumber { get; set; }
        public string fdInspectionAgency { get; set; }
        public Nullable<System.DateTime> fdInspectionDate { get; set; }
        public string fdSurveyType { get; set; }
        public string fdRampCode { get; set; }
        public string fdCityName { get; set; }
        public string fdState { get; set; }
        public string fdInspectorIdentityCode { get; set; }
        public string fdIdentificationCodeQualifier { get; set; }
        public string fdInspectionLocationCode { get; set; }
        public string fdDeckPositionCode { get; set; }
        public string fdSenderCode { get; set; }
        public string fdSCAC { get; set; }
        public string fdEquipmentInitial { get; set; }
        public string fdEquipmentNumber { get; set; }
        public Nullable<System.DateTime> fdRailroadWaybillDate { get; set; }
        public string fdSealStatusCode { get; set; }
        public string fdCarTypeCode { get; set; }
        public string fdVIN { get; set; }
        public string fdDealerCode { get; set; }
        public string fdRouteCode { get; set; }
        public string fdBayLocation { get; set; }
        public string fdAutomotiveManufacturersCode { get; set; }
        public string fdFactoryCarOrderNumber { get; set; }
        public string fdVesselStowageLocation { get; set; }
        public string fdApplicationReceiverCode { get; set; }
        public string fdInterchangeDate { get; set; }
        public string fdInterchangeTime { get; set; }
        public string fdTransactionSetControlNumber { get; set; }
        public string fdApplicationSenderCode { get; set; }
        public string fdDataInterchangeControlNumber { get; set; }
        public string fdDamageAreaCode { get; set; }
        public string fdDamageAreaType { get; set; }
        public string fdDamageSeverityCode { get; set; }
        public string fdDamageCause { get; set; }
        public string fdDamageClaim { get; set; }
    }
    #endregion

    #region dqc_spEventFetchAll_Result Mapper.

    /// <summary>
    /// The three event shapes in these regions have the same four members, all with lower-case
    /// names except fdAuthorizationWebLink. Code that also reads the summary or lookup shapes must
    /// use fdEventID there and fdeventid here, because the names differ in case.
    /// </summary>
    public class dqc_spEventFetchAll_Result
    {
        public int fdeventid { get; set; }
        public string fdeventname { get; set; }
        public string fdeventdescription { get; set; }
        /// <summary>
        /// Stored as a plain string. Nothing in this type checks that it holds a well-formed URI,
        /// so callers that build a Uri from it must handle a null value or a UriFormatException.
        /// </summary>
        public string fdAuthorizationWebLink { get; set; }
    }

    #endregion

    #region dqc_spEventFetchByID_Result Mapper.

    /// <summary>
    /// The trailing "1" is part of the type name. Its members match the other two event shapes
    /// exactly, but the compiler still treats it as a separate type.
    /// </summary>
    public class dqc_spEventFetchByID_Result1
    {
        public int fdeventid { get; set; }
        public string fdeventname { get; set; }
        public string fdeventdescription { get; set; }
        public string fdAuthorizationWebLink { get; set; }
    }

    #endregion

    #region dqc_spEventFetchByName_Result Mapper.

    /// <summary>
    /// Same four members as the other event shapes. A record read by name is copied into this shape
    /// by assigning each property.
    /// </summary>
    public class dqc_spEventFetchByName_Result
    {
        public int fdeventid { get; set; }
        public string fdeventname { get; set; }
        public string fdeventdescription { get; set; }
        public string fdAuthorizationWebLink { get; set; }
    }

    #endregion

    #region dqc_spEDIImportRejectSummary_Result Mapper.

    /// <summary>
    /// Only fdEventID is a non-nullable value type here. The count and the four boundary dates are
    /// all nullable, so a summary row can carry an event with no count or dates at all.
    /// </summary>
    public class dqc_spEDIImportRejectSummary_Result
    {
        public int fdEventID { get; set; }
        public string fdEventName { get; set; }
        public string fdConsolePage { get; set; }
        public Nullable<int> fdEDIPartnerID { get; set; }
        public string fdName { get; set; }
        /// <summary>
        /// Nullable, so totals over several rows must choose how to treat null. LINQ Sum over int?
        /// skips nulls, so the values 3, null and 5 add up to 8. A plain loop that uses .Value
        /// would throw at the null instead.
        /// </summary>
        public Nullable<int> RejectCount { get; set; }
        /// <summary>
        /// These four boundaries are each nullable on their own, so code must check each one before
        /// using it, for example before computing MaxCreateDate - MinCreateDate.
        /// </summary>
        public Nullable<System.DateTime> MinCreateDate { get; set; }
        public Nullable<System.DateTime> MaxCreateDate { get; set; }
        public Nullable<System.DateTime> MinEventDate { get; set; }
        public Nullable<System.DateTime> MaxEventDate { get; set; }
        public string fdDQCStageTableName { get; set; }
    }

    #endregion  

    #region DamagePrevention

    /// <summary>
    /// fdEventID is nullable here but a plain int in the summary and lookup shapes. A lookup such
    /// as First(e =&gt; e.fdEventID == 5) still compiles through lifted equality, and rows with a
    /// null id never match.
    /// </summary>
    public class dqc_spFetchListofEventsForAuthorizationEmailAlert_Result
    {
        public Nullable<int> fdEventID { get; set; }
        public string fdEvent { get; set; }
        public string fdAuthorizationWebLink { get; set; }
        public string fdAlertTypeCode { get; set; }
    }

    /// <summary>
    /// Only fdEventStageTableXrefID and fdCreateDate are non-nullable. The other members repeat
    /// fields of the alert shape and the summary shape, so it can link the two. Matching rows
    /// across shapes by fdDQCStageTableName with the string == operator is ordinal and
    /// case-sensitive, so "Stage" and "stage" do not match.
    /// </summary>
    public class dqc_spEventStageTableXrefSelectAll_Result
    {
        public int fdEventStageTableXrefID { get; set; }
        public Nullable<int> fdEventID { get; set; }
        public string fdEvent { get; set; }
        public string fdDQCStageTableName { get; set; }
        public string fdStageTableName { get; set; }
        public string fdConsolePage { get; set; }
        public string fdAuthorizationWebLink { get; set; }
        public string fdAlertTypeCode { get; set; }
        public System.DateTime fdCreateDate { get; set; }
    }

    /// <summary>
    /// A two-member shape whose names use fdEventID and fdEventName casing, unlike the lower-case
    /// fdeventid and fdeventname of the event shapes. Mapping between the two needs explicit
    /// assignments.
    /// </summary>
    public class dqc_spEventLookupSelectAll_Result
    {
        public int fdEventID { get; set; }
        public string fdEventName { get; set; }
    }

    #endregion
}

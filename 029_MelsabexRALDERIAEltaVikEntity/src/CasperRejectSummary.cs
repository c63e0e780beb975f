/*
 * Declares flat, settable classes for records about locations, events, customers, areas,
 * manufacturers, vehicles, damage cases and currencies, plus one collection type that refuses
 * duplicates. None of the record classes has constructors, validation or references to one
 * another. They link only through matching integer ID fields such as fdCustomerID, fdLocationID,
 * fdVehicleID and fdAreaID, which callers must join themselves. Several pairs have identical
 * member lists but are separate types with no shared base, so moving data between them means
 * copying each property. FixupCollection<T> is the only type with behavior: it drops inserts of
 * items already present and clears by removing items one at a time.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity {
/// <summary>
/// Summary of one pending approval request, mixing display text with a few nullable values that can
/// be absent.
/// </summary>
public class CasperRejectPendingApprovalSummary {
    public string LocationName { get; set; }
    public string EventName { get; set; }
    /// <summary>
    /// DateRequested and RequestedByID are non-nullable, so an unset object reads DateTime.MinValue
    /// and 0 here; those two cannot signal a missing value the way the nullable properties below
    /// can.
    /// </summary>
    public System.DateTime DateRequested { get; set; }
    public int RequestedByID { get; set; }
    public string ReasonComment { get; set; }
    /// <summary>
    /// Stays null until assigned; readers must test HasValue first, because reading .Value on a
    /// null Nullable&lt;DateTime&gt; throws InvalidOperationException.
    /// </summary>
    public System.Nullable<System.DateTime> DateNotificationSent { get; set; }
    public System.Nullable<int> AuthorizationRequestID { get; set; }
    /// <summary>
    /// Nullable so an unknown count stays distinct from a real count of zero.
    /// </summary>
    public System.Nullable<int> BatchVINCount { get; set; }
    public string RequestedByUserName { get; set; }
    public string ConsolePage { get; set; }
}

/// <summary>
/// Aggregate counts and date ranges for one event at one location; every value is set from outside
/// and nothing here computes them.
/// </summary>
public class CasperRejectSummary {
    /// <summary>
    /// RejectCount and PendingCount are nullable, so lifted addition yields null if either is null:
    /// 3 + null gives null, not 3.
    /// </summary>
    public System.Nullable<int> RejectCount { get; set; }
    public string LocationName { get; set; }
    public System.Nullable<int> PendingCount { get; set; }
    public string EventName { get; set; }
    /// <summary>
    /// MinCreateDate and MaxCreateDate are set independently, so nothing here guarantees Min is not
    /// later than Max.
    /// </summary>
    public System.Nullable<System.DateTime> MinCreateDate { get; set; }
    public System.Nullable<System.DateTime> MaxCreateDate { get; set; }
    /// <summary>
    /// Total is a stored property, not derived from RejectCount and PendingCount, so it can differ
    /// from their sum unless the code that fills it keeps them equal.
    /// </summary>
    public System.Nullable<int> Total { get; set; }
    /// <summary>
    /// LocationID may be null while EventID is a plain int whose unset value is 0, so a missing
    /// event cannot be told apart from an event numbered 0.
    /// </summary>
    public System.Nullable<int> LocationID { get; set; }
    public int EventID { get; set; }
    public string ConsolePage { get; set; }
    public System.Nullable<System.DateTime> MinEventDate { get; set; }
    public System.Nullable<System.DateTime> MaxEventDate { get; set; }
}

/// <summary>
/// Per-user hit count record; fdHitCount and fdUserID default to 0 when never assigned.
/// </summary>
public class DealerPortalReportUsage {
    public string UserName { get; set; }
    public string fdDealerCode { get; set; }
    public int fdHitCount { get; set; }
    public int fdUserID { get; set; }
}

/// <summary>
/// Area record with an active flag and a separate, nullable end-effective date and user; nothing in
/// the class ties fdActive to whether fdEndEffectiveDate is set.
/// </summary>
public class dmgprev_spAreaFetchAll_Result {
    public int fdAreaID { get; set; }
    public string fdArea { get; set; }
    public string fdName { get; set; }
    public string fdShortName { get; set; }
    public string fdSide { get; set; }
    public int fdUserID { get; set; }
    public bool fdActive { get; set; }
    public System.DateTime fdCreateDate { get; set; }
    /// <summary>
    /// Nullable, so code comparing it with a date must handle null; a lifted comparison such as
    /// fdEndEffectiveDate &lt; now yields false when it is null.
    /// </summary>
    public System.Nullable<System.DateTime> fdEndEffectiveDate { get; set; }
    public System.Nullable<int> fdEndEffectiveUserID { get; set; }
}

/// <summary>
/// Has exactly the members of the type above but is a distinct class, so an instance of one cannot
/// be assigned or cast to the other.
/// </summary>
public class dmgprev_spAreaFetchByID_Result {
    public int fdAreaID { get; set; }
    public string fdArea { get; set; }
    public string fdName { get; set; }
    public string fdShortName { get; set; }
    public string fdSide { get; set; }
    public int fdUserID { get; set; }
    public bool fdActive { get; set; }
    public System.DateTime fdCreateDate { get; set; }
    public System.Nullable<System.DateTime> fdEndEffectiveDate { get; set; }
    public System.Nullable<int> fdEndEffectiveUserID { get; set; }
}

/// <summary>
/// Links an area to a customer through two required integer IDs, with its own key in
/// fdCustomerAreaID.
/// </summary>
public class dmgprev_spCustomerAreaFetchAll_Result {
    public int fdCustomerAreaID { get; set; }
    public int fdAreaID { get; set; }
    public int fdCustomerID { get; set; }
    public int fdUserID { get; set; }
    public System.DateTime fdCreateDate { get; set; }
    public System.Nullable<System.DateTime> fdEndEffectiveDate { get; set; }
    public System.Nullable<int> fdEndEffectiveUserID { get; set; }
}

/// <summary>
/// Same members as the previous customer-area type; it has to be copied field by field to convert
/// between them.
/// </summary>
public class dmgprev_spCustomerAreaFetchByID_Result {
    public int fdCustomerAreaID { get; set; }
    public int fdAreaID { get; set; }
    public int fdCustomerID { get; set; }
    public int fdUserID { get; set; }
    public System.DateTime fdCreateDate { get; set; }
    public System.Nullable<System.DateTime> fdEndEffectiveDate { get; set; }
    public System.Nullable<int> fdEndEffectiveUserID { get; set; }
}

/// <summary>
/// Holds only four text values and no ID, so a row cannot be matched back to an area, vehicle or
/// event from this type alone.
/// </summary>
public class dmgprev_spInspectionGetByVehicleEventID_Result {
    public string fdArea { get; set; }
    public string fdType { get; set; }
    public string fdSeverity { get; set; }
    public string fdSurveyType { get; set; }
}

/// <summary>
/// Links a manufacturer to an area; fdManufacturerAreaXRefID is this record's own key, separate
/// from both linked IDs.
/// </summary>
public class dmgprev_spManufacturerAreaFetchAll_Result {
    public int fdManufacturerAreaXRefID { get; set; }
    public int fdManufacturerID { get; set; }
    public int fdAreaID { get; set; }
    public System.DateTime fdCreateDate { get; set; }
    public int fdUserID { get; set; }
    public System.Nullable<System.DateTime> fdEndEffectiveDate { get; set; }
    public System.Nullable<int> fdEndEffectiveUserID { get; set; }
}

/// <summary>
/// Member-for-member copy of the type above as a separate class.
/// </summary>
public class dmgprev_spManufacturerAreaFetchByID_Result {
    public int fdManufacturerAreaXRefID { get; set; }
    public int fdManufacturerID { get; set; }
    public int fdAreaID { get; set; }
    public System.DateTime fdCreateDate { get; set; }
    public int fdUserID { get; set; }
    public System.Nullable<System.DateTime> fdEndEffectiveDate { get; set; }
    public System.Nullable<int> fdEndEffectiveUserID { get; set; }
}

/// <summary>
/// Observable collection that keeps each item at most once by checking on insert, and that raises
/// one removal notification per item on Clear instead of one reset.
/// </summary>
public class FixupCollection<T> : System.Collections.ObjectModel.ObservableCollection<T> {
    /// <summary>
    /// Collection&lt;T&gt;.Clear calls this override, so clearing this collection always goes
    /// through the per-item removal below.
    /// </summary>
    protected override void ClearItems() {
        // The items are first copied into a new List because removing from this collection while
        // enumerating it directly would throw InvalidOperationException. base.Remove goes through
        // the virtual RemoveItem, so ObservableCollection raises a Remove change event for each
        // item. Clearing three items gives three events, each naming its item, where the base
        // class would raise one Reset. If duplicates got in some other way, the copy holds every
        // occurrence and each Remove call takes one of them out, so the collection still ends
        // empty.
        new System.Collections.Generic.List<T>((System.Collections.Generic.IEnumerable<T>)this).ForEach(t => base.Remove(t));
    }
    
    /// <summary>
    /// Add and Insert both arrive here, so each of them silently skips an item that is already
    /// present. A skipped item raises no change event and the count stays the same.
    /// </summary>
    protected override void InsertItem(int index, T item) {
        // Contains compares with EqualityComparer<T>.Default: reference equality for classes that
        // do not override Equals, value equality for value types. Adding A, B, A leaves [A, B]
        // with Count 2. The check is a linear scan, so building n items costs about n²/2
        // comparisons, roughly 500,000 for 1,000 items.
        if (!base.Contains(item)) {
            base.InsertItem(index, item);
        }
    }
}

/// <summary>
/// Currency record; fdCode and fdSymbol are free strings with no format enforced here.
/// </summary>
public class dbo_spCurrencySelectByCode_Result {
    public int fdCurrencyID { get; set; }
    public string fdCountry { get; set; }
    public string fdPluralDescription { get; set; }
    public string fdCode { get; set; }
    public string fdSymbol { get; set; }
}

/// <summary>
/// fdCustomerID is nullable, so the customer name and load fields can be filled while no customer
/// ID is known.
/// </summary>
public class spCustomerInfoByLoadId_Result {
    public System.Nullable<int> fdCustomerID { get; set; }
    public string fdCustomerName { get; set; }
    public string fdLoadName { get; set; }
    public string fdModeIdentifier { get; set; }
}

/// <summary>
/// fdFullPath is stored exactly as assigned; nothing here checks that it is a valid or existing
/// path.
/// </summary>
public class dvo_spDVOVehicleFilePathFetchByDVOVehicleIDAndFilePathID_Result {
    public int fdDVOVehicleID { get; set; }
    public int fdFilepathID { get; set; }
    public string fdFullPath { get; set; }
    public string fdDescription { get; set; }
}

/// <summary>
/// Pairs an integer key with its text value.
/// </summary>
public class remarketing_spGetColorByID_Result {
    public int fdColorID { get; set; }
    public string fdColor { get; set; }
}

/// <summary>
/// Customer record whose creator and end-effective fields are all nullable, while fdActive and
/// fdCreateDate always hold a value.
/// </summary>
public class dvo_spGetCustomerByName_Result {
    public int fdCustomerID { get; set; }
    public string fdCustomerName { get; set; }
    public string fdDescription { get; set; }
    public bool fdActive { get; set; }
    public System.Nullable<int> fdPrivilegeID { get; set; }
    public System.DateTime fdCreateDate { get; set; }
    public string fdAcuityCustomerNumber { get; set; }
    public string fdCustomerCode { get; set; }
    public System.Nullable<int> fdCreateUserId { get; set; }
    public System.Nullable<System.DateTime> fdEndEffectiveDate { get; set; }
    public System.Nullable<int> fdEndUserId { get; set; }
}

/// <summary>
/// Customer-at-location record carrying several code strings plus a nullable flag.
/// </summary>
public class dbo_spGetCustomerLocationByCustomerIDAndLocationID_Result {
    public int fdCustomerLocationID { get; set; }
    public int fdCustomerID { get; set; }
    public int fdLocationID { get; set; }
    public string fdCustomerLocationCode { get; set; }
    public string fdCustomerSPLC { get; set; }
    public string fdCustomerLocationCode2 { get; set; }
    public string fdRampCode { get; set; }
    public System.DateTime fdCreateDate { get; set; }
    /// <summary>
    /// Nullable&lt;bool&gt; has three states; a test like fdAutoYardArrive == true treats null as
    /// false, while GetValueOrDefault() also yields false, so callers need HasValue to tell "unset"
    /// from "false".
    /// </summary>
    public System.Nullable<bool> fdAutoYardArrive { get; set; }
}

/// <summary>
/// Same members as the type above, declared as a separate class.
/// </summary>
public class dbo_spGetCustomerLocationFromCustomerIDAndRampCode_Result {
    public int fdCustomerLocationID { get; set; }
    public int fdCustomerID { get; set; }
    public int fdLocationID { get; set; }
    public string fdCustomerLocationCode { get; set; }
    public string fdCustomerSPLC { get; set; }
    public string fdCustomerLocationCode2 { get; set; }
    public string fdRampCode { get; set; }
    public System.DateTime fdCreateDate { get; set; }
    public System.Nullable<bool> fdAutoYardArrive { get; set; }
}

/// <summary>
/// Same members as the customer type that takes a name; the two cannot be cast to each other.
/// </summary>
public class dbo_spGetCustomerRecord_Result {
    public int fdCustomerID { get; set; }
    public string fdCustomerName { get; set; }
    public string fdDescription { get; set; }
    public bool fdActive { get; set; }
    public System.Nullable<int> fdPrivilegeID { get; set; }
    public System.DateTime fdCreateDate { get; set; }
    public string fdAcuityCustomerNumber { get; set; }
    public string fdCustomerCode { get; set; }
    public System.Nullable<int> fdCreateUserId { get; set; }
    public System.Nullable<System.DateTime> fdEndEffectiveDate { get; set; }
    public System.Nullable<int> fdEndUserId { get; set; }
}

/// <summary>
/// Category record; fdManufacturerID and fdManufacturerCode are both stored, and nothing here keeps
/// them consistent.
/// </summary>
public class dvo_spGetDVOCategoryFromCategoryID_Result {
    public int fdCategoryID { get; set; }
    public string fdDescription { get; set; }
    public int fdManufacturerID { get; set; }
    public string fdManufacturerCode { get; set; }
    public System.DateTime fdCreateDate { get; set; }
}

/// <summary>
/// Same members as the category type above, as a separate class.
/// </summary>
public class dvo_spGetDVOCategoryFromDamageCategory_Result {
    public int fdCategoryID { get; set; }
    public string fdDescription { get; set; }
    public int fdManufacturerID { get; set; }
    public string fdManufacturerCode { get; set; }
    public System.DateTime fdCreateDate { get; set; }
}

/// <summary>
/// Wide damage-case record. Most fields are nullable, except fdDVOVehicleID, fdSequence,
/// fdVehicleID and fdCreateDate, which read 0 or DateTime.MinValue when unset.
/// </summary>
public class dvo_spGetDVOVehicleMatch_Result {
    public int fdDVOVehicleID { get; set; }
    public int fdSequence { get; set; }
    public int fdVehicleID { get; set; }
    public System.Nullable<int> fdRampLocationID { get; set; }
    public System.Nullable<int> fdCategoryID { get; set; }
    public System.Nullable<int> fdDVOStatusID { get; set; }
    public string fdRailCarNumber { get; set; }
    public string fdDamageDescription { get; set; }
    public string fdApparentCause { get; set; }
    /// <summary>
    /// Nullable&lt;bool&gt; fields such as this one, fdDuring, fdAfter, fdYardDamage and fdActofGod
    /// each allow true, false or null, so callers must decide how to treat null.
    /// </summary>
    public System.Nullable<bool> fdDamageBeforeUnload { get; set; }
    public string fdRailCarrierAcknowledge { get; set; }
    public System.Nullable<bool> fdDuring { get; set; }
    public System.Nullable<bool> fdAfter { get; set; }
    public System.Nullable<bool> fdYardDamage { get; set; }
    public string fdRampOperatorAcknowledge { get; set; }
    public System.Nullable<int> fdRepairingDealer { get; set; }
    public string fdRepairOrderNumber { get; set; }
    public string fdFormPerparedBy { get; set; }
    public string fdHaulawayProNumber { get; set; }
    public string fdManager { get; set; }
    public System.Nullable<System.DateTime> fdInitialInspectionRequested { get; set; }
    public string fdRepairsAuthorized { get; set; }
    public System.Nullable<System.DateTime> fdInitialInspectionCompletedDate { get; set; }
    public System.Nullable<System.DateTime> fdVehicleForwardedToRepairDate { get; set; }
    public System.Nullable<System.DateTime> fdRepairsCompletedDate { get; set; }
    public System.Nullable<System.DateTime> fdReturnedToRampDate { get; set; }
    public System.Nullable<System.DateTime> fdShippedDate { get; set; }
    public string fdCopiesForwarded { get; set; }
    public string fdRemarks { get; set; }
    public System.Nullable<int> fdCarrier { get; set; }
    public string fdCarrierSignature { get; set; }
    public System.DateTime fdCreateDate { get; set; }
    public System.Nullable<int> fdRepairTypeID { get; set; }
    /// <summary>
    /// Monetary values here are strings, each paired with a nullable currency ID further down; the
    /// text must be parsed before any arithmetic, and the amount and its currency can be set
    /// independently.
    /// </summary>
    public string fdVehicleValue { get; set; }
    public System.Nullable<System.DateTime> fdAuctionSoldDate { get; set; }
    public System.Nullable<int> fdAuctionSiteID { get; set; }
    public string fdInitialTotalEstimate { get; set; }
    public string fdInitialDisclosableValue { get; set; }
    public string fdSupplementalEstimate { get; set; }
    public string fdSupplementalDisclosableValue { get; set; }
    public string fdRepairStatus { get; set; }
    public string fdRepairInspectionNotes { get; set; }
    public System.Nullable<bool> fdActofGod { get; set; }
    public string fdPreparedBy { get; set; }
    public System.Nullable<int> fdBeginVehicleEventID { get; set; }
    public System.Nullable<int> fdEndVehicleEventID { get; set; }
    public System.Nullable<int> fdCustomerID { get; set; }
    public System.Nullable<System.DateTime> fdTitleReceivedDate { get; set; }
    public System.Nullable<bool> fdSupportsLossOfSaleClaim { get; set; }
    public string fdGroupNumber { get; set; }
    /// <summary>
    /// A null currency ID leaves its paired amount string with no currency attached; nothing here
    /// supplies a default.
    /// </summary>
    public System.Nullable<int> fdVehicleValueCurrencyID { get; set; }
    public System.Nullable<int> fdInitialTotalEstimateCurrencyID { get; set; }
    public System.Nullable<int> fdInitialDisclosableValueCurrencyID { get; set; }
    public System.Nullable<int> fdSupplementalEstimateCurrencyID { get; set; }
    public System.Nullable<int> fdSupplementalDisclosableValueCurrencyID { get; set; }
    public System.Nullable<System.DateTime> fdClosedDate { get; set; }
    public System.Nullable<int> fdClosedByUserID { get; set; }
    /// <summary>
    /// Nullable Guid, so an unassigned value is null rather than Guid.Empty.
    /// </summary>
    public System.Nullable<System.Guid> fdExternalAssignmentGuid { get; set; }
}

/// <summary>
/// Carries exactly the members of the type above under another name; the two need a field-by-field
/// copy to convert.
/// </summary>
public class dvo_spGetDVOVehiclesFromDVOVehicleIDs_Result {
    public int fdDVOVehicleID { get; set; }
    public int fdSequence { get; set; }
    public int fdVehicleID { get; set; }
    public System.Nullable<int> fdRampLocationID { get; set; }
    public System.Nullable<int> fdCategoryID { get; set; }
    public System.Nullable<int> fdDVOStatusID { get; set; }
    public string fdRailCarNumber { get; set; }
    public string fdDamageDescription { get; set; }
    public string fdApparentCause { get; set; }
    public System.Nullable<bool> fdDamageBeforeUnload { get; set; }
    public string fdRailCarrierAcknowledge { get; set; }
    public System.Nullable<bool> fdDuring { get; set; }
    public System.Nullable<bool> fdAfter { get; set; }
    public System.Nullable<bool> fdYardDamage { get; set; }
    public string fdRampOperatorAcknowledge { get; set; }
    public System.Nullable<int> fdRepairingDealer { get; set; }
    public string fdRepairOrderNumber { get; set; }
    public string fdFormPerparedBy { get; set; }
    public string fdHaulawayProNumber { get; set; }
    public string fdManager { get; set; }
    public System.Nullable<System.DateTime> fdInitialInspectionRequested { get; set; }
    public string fdRepairsAuthorized { get; set; }
    public System.Nullable<System.DateTime> fdInitialInspectionCompletedDate { get; set; }
    public System.Nullable<System.DateTime> fdVehicleForwardedToRepairDate { get; set; }
    public System.Nullable<System.DateTime> fdRepairsCompletedDate { get; set; }
    public System.Nullable<System.DateTime> fdReturnedToRampDate { get; set; }
    public System.Nullable<System.DateTime> fdShippedDate { get; set; }
    public string fdCopiesForwarded { get; set; }
    public string fdRemarks { get; set; }
    public System.Nullable<int> fdCarrier { get; set; }
    public string fdCarrierSignature { get; set; }
    public System.DateTime fdCreateDate { get; set; }
    public System.Nullable<int> fdRepairTypeID { get; set; }
    public string fdVehicleValue { get; set; }
    public System.Nullable<System.DateTime> fdAuctionSoldDate { get; set; }
    public System.Nullable<int> fdAuctionSiteID { get; set; }
    public string fdInitialTotalEstimate { get; set; }
    public string fdInitialDisclosableValue { get; set; }
    public string fdSupplementalEstimate { get; set; }
    public string fdSupplementalDisclosableValue { get; set; }
    public string fdRepairStatus { get; set; }
    public string fdRepairInspectionNotes { get; set; }
    public System.Nullable<bool> fdActofGod { get; set; }
    public string fdPreparedBy { get; set; }
    public System.Nullable<int> fdBeginVehicleEventID { get; set; }
    public System.Nullable<int> fdEndVehicleEventID { get; set; }
    public System.Nullable<int> fdCustomerID { get; set; }
    public System.Nullable<System.DateTime> fdTitleReceivedDate { get; set; }
    public System.Nullable<bool> fdSupportsLossOfSaleClaim { get; set; }
    public string fdGroupNumber { get; set; }
    public System.Nullable<int> fdVehicleValueCurrencyID { get; set; }
    public System.Nullable<int> fdInitialTotalEstimateCurrencyID { get; set; }
    public System.Nullable<int> fdInitialDisclosableValueCurrencyID { get; set; }
    public System.Nullable<int> fdSupplementalEstimateCurrencyID { get; set; }
    public System.Nullable<int> fdSupplementalDisclosableValueCurrencyID { get; set; }
    public System.Nullable<System.DateTime> fdClosedDate { get; set; }
    public System.Nullable<int> fdClosedByUserID { get; set; }
    public System.Nullable<System.Guid> fdExternalAssignmentGuid { get; set; }
}

/// <summary>
/// Location record with address text, flags and optional coordinates.
/// </summary>
public class dbo_spGetLocationByID_Result {
    public int fdLocationID { get; set; }
    public string fdLocationName { get; set; }
    public string fdDescription { get; set; }
    public System.Nullable<int> fdRegionID { get; set; }
    public string fdMelsabexLocationCode { get; set; }
    public string fdMelsabexSPLC { get; set; }
    public string fdMelsabexRampCode { get; set; }
    public string fdMelsabexLocationCodeShortcut { get; set; }
    public System.Nullable<int> fdPrivilegeID { get; set; }
    public string fdAddress { get; set; }
    public string fdCity { get; set; }
    public string fdState { get; set; }
    public string fdZIP { get; set; }
    public string fdCountry { get; set; }
    public string fdPhone { get; set; }
    public string fdFax { get; set; }
    public string fdContact { get; set; }
    /// <summary>
    /// fdSendEDI, fdActive, fdMelsabexSite and fdUsePrebay are plain bools that default to false,
    /// while fdExcludeArrivalInspectionVehicleLocationUpdate is nullable and can also be null.
    /// </summary>
    public bool fdSendEDI { get; set; }
    public bool fdActive { get; set; }
    public System.Nullable<int> fdCapacity { get; set; }
    public System.Nullable<int> fdLocationTypeID { get; set; }
    public bool fdMelsabexSite { get; set; }
    public System.Nullable<int> fdIDMLocationID { get; set; }
    public System.Nullable<int> fdPDTDestinationApplicationID { get; set; }
    public System.DateTime fdCreateDate { get; set; }
    public System.Nullable<int> fdTimeZoneID { get; set; }
    public string fdAddress2 { get; set; }
    public bool fdUsePrebay { get; set; }
    public System.Nullable<int> fdCountryID { get; set; }
    public System.Nullable<bool> fdExcludeArrivalInspectionVehicleLocationUpdate { get; set; }
    public System.Nullable<int> fdISOLocationID { get; set; }
    /// <summary>
    /// Coordinates use decimal, which stores base-10 digits exactly, and each can be null
    /// independently, so a row may have one coordinate without the other.
    /// </summary>
    public System.Nullable<decimal> fdLongitude { get; set; }
    public System.Nullable<decimal> fdLatitude { get; set; }
}

/// <summary>
/// Member-for-member duplicate of the location type above as a separate class.
/// </summary>
public class dbo_spGetLocationByMelsabexSPLC_Result {
    public int fdLocationID { get; set; }
    public string fdLocationName { get; set; }
    public string fdDescription { get; set; }
    public System.Nullable<int> fdRegionID { get; set; }
    public string fdMelsabexLocationCode { get; set; }
    public string fdMelsabexSPLC { get; set; }
    public string fdMelsabexRampCode { get; set; }
    public string fdMelsabexLocationCodeShortcut { get; set; }
    public System.Nullable<int> fdPrivilegeID { get; set; }
    public string fdAddress { get; set; }
    public string fdCity { get; set; }
    public string fdState { get; set; }
    public string fdZIP { get; set; }
    public string fdCountry { get; set; }
    public string fdPhone { get; set; }
    public string fdFax { get; set; }
    public string fdContact { get; set; }
    public bool fdSendEDI { get; set; }
    public bool fdActive { get; set; }
    public System.Nullable<int> fdCapacity { get; set; }
    public System.Nullable<int> fdLocationTypeID { get; set; }
    public bool fdMelsabexSite { get; set; }
    public System.Nullable<int> fdIDMLocationID { get; set; }
    public System.Nullable<int> fdPDTDestinationApplicationID { get; set; }
    public System.DateTime fdCreateDate { get; set; }
    public System.Nullable<int> fdTimeZoneID { get; set; }
    public string fdAddress2 { get; set; }
    public bool fdUsePrebay { get; set; }
    public System.Nullable<int> fdCountryID { get; set; }
    public System.Nullable<bool> fdExcludeArrivalInspectionVehicleLocationUpdate { get; set; }
    public System.Nullable<int> fdISOLocationID { get; set; }
    public System.Nullable<decimal> fdLongitude { get; set; }
    public System.Nullable<decimal> fdLatitude { get; set; }
}

/// <summary>
/// Holds only a manufacturer's name and ID.
/// </summary>
public class dbo_spGetManufacturerByCustomerID_Result {
    public string fdManufacturerName { get; set; }
    public int fdManufacturerID { get; set; }
}

/// <summary>
/// Manufacturer record with an active flag and two optional linked IDs.
/// </summary>
public class dbo_spGetManufacturerByID_Result {
    public int fdManufacturerID { get; set; }
    public string fdManufacturerName { get; set; }
    public bool fdActive { get; set; }
    public System.DateTime fdCreateDate { get; set; }
    public System.Nullable<int> fdPrivilegeID { get; set; }
    public System.Nullable<int> fdIDMCompanyID { get; set; }
}

/// <summary>
/// Vehicle location record. fdBeginDate always has a value, while fdEndDate and fdEndLoadID are
/// nullable and can stay empty after the begin fields are set.
/// </summary>
public class dbo_spGetVehicleLocationByVehicleID_Result {
    public int fdVehicleLocationID { get; set; }
    public int fdVehicleID { get; set; }
    public int fdVehicleEventID { get; set; }
    public int fdLocationID { get; set; }
    public System.Nullable<int> fdParkZoneID { get; set; }
    public string fdBayLocation { get; set; }
    public string fdComment { get; set; }
    public System.DateTime fdBeginDate { get; set; }
    public System.Nullable<int> fdBeginLoadID { get; set; }
    /// <summary>
    /// When null, any lifted comparison against it yields false, so a check like fdEndDate &gt;
    /// someDate never matches rows without an end date.
    /// </summary>
    public System.Nullable<System.DateTime> fdEndDate { get; set; }
    public System.Nullable<int> fdEndLoadID { get; set; }
    public System.DateTime fdCreateDate { get; set; }
    public System.Nullable<System.DateTime> fdOutgateCopiedToSCADate { get; set; }
}

/// <summary>
/// Vehicle record storing the whole VIN and its pieces as separate strings; nothing here derives
/// one from the other or keeps them in step.
/// </summary>
public class dbo_spGetVehicleRecordByVehicleID_Result {
    public int fdVehicleID { get; set; }
    public System.Nullable<int> fdIDMVINHeaderID { get; set; }
    public string fdWholeVIN { get; set; }
    /// <summary>
    /// fdVINModelID and fdManufacturerID are non-nullable ints, so an unset record reports 0 for
    /// both rather than null.
    /// </summary>
    public int fdVINModelID { get; set; }
    public string fdVINModelName { get; set; }
    public int fdManufacturerID { get; set; }
    public string fdVINPosition1 { get; set; }
    public string fdVINPosition2 { get; set; }
    public string fdVINPosition3 { get; set; }
    public string fdVINPosition4 { get; set; }
    public string fdVINPosition5 { get; set; }
    public string fdVINPosition6 { get; set; }
    public string fdVINPosition7 { get; set; }
    public string fdVINPosition8 { get; set; }
    public string fdVINCheck { get; set; }
    public string fdVINYear { get; set; }
    public string fdVINPlant { get; set; }
    public string fdVINSerial { get; set; }
    public string fdEngineNumber { get; set; }
    public string fdKeyNumber { get; set; }
    public string fdAxleNumber { get; set; }
    public string fdHologramNumber { get; set; }
    public System.Nullable<int> fdDealerID { get; set; }
    public System.Nullable<bool> fdSold { get; set; }
    public bool fdActive { get; set; }
    public string fdComment { get; set; }
    public System.DateTime fdCreateDate { get; set; }
    public string fdManufacturerRouteCode { get; set; }
    public System.Nullable<int> fdVehicleStatusID { get; set; }
    public string fdOrderNumber { get; set; }
    public string fdSequenceNumber { get; set; }
    public System.Nullable<System.DateTime> fdPlannedProductionDate { get; set; }
    public System.Nullable<int> fdManufacturerModelID { get; set; }
    public System.Nullable<int> fdMarketID { get; set; }
    public string fdManufacturerRouteCode2 { get; set; }
    public string fdPriority { get; set; }
    public System.Nullable<int> fdShipToLocationID { get; set; }
    public System.Nullable<int> fdFleetID { get; set; }
    public string fdToken { get; set; }
    public string fdShippingInstructions { get; set; }
    /// <summary>
    /// Exterior and interior color IDs are nullable, so a vehicle can have one color set and not
    /// the other.
    /// </summary>
    public System.Nullable<int> fdExteriorColorID { get; set; }
    public System.Nullable<int> fdInteriorColorID { get; set; }
    public System.Nullable<int> fdRouteSkeletonID { get; set; }
    public System.Nullable<int> fdVehicleNextDestinationLocationID { get; set; }
    public string fdDealerNotes { get; set; }
    public string fdTransmissionCode { get; set; }
}
}

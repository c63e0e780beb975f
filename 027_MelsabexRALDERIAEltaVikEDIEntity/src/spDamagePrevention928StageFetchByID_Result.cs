/*
 * Holds one record of staged inspection and damage data as a flat set of independently settable
 * properties, with no logic, validation or defaults beyond the language's own. Value-type
 * properties are Nullable where a value may be absent, so a missing value reads as null rather
 * than zero, false or the minimum date. String properties may be null as well. Nothing ties the
 * properties to one another, so keeping them consistent is up to whoever fills the object.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.EDI.Entity
{
    public class spDamagePrevention928StageFetchByID_Result
    {
        /// <summary>
        /// These two are plain int, so on a new instance they read 0, not null.
        /// </summary>
        public int fdDQCID { get; set; }
        public int fdStageID { get; set; }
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
        /// <summary>
        /// Unlike the DateTime properties above, this date and the time below are raw strings, and
        /// nothing here parses or checks their format.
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
        /// <summary>
        /// As a Nullable&lt;bool&gt; this has three states, so callers must decide how null is
        /// treated; it does not mean false.
        /// </summary>
        public Nullable<bool> fdIsModified { get; set; }
        public Nullable<int> fdReasonCategoryID { get; set; }
        /// <summary>
        /// A null count is distinct from a count of 0.
        /// </summary>
        public Nullable<int> fdDQCReprocessCount { get; set; }
        public Nullable<System.DateTime> fdCreateDate { get; set; }
        public Nullable<bool> fdMarkForDelete { get; set; }
        /// <summary>
        /// Only a holder for the message; nothing in this class sets it.
        /// </summary>
        public string fdErrorMsg { get; set; }
    }
}

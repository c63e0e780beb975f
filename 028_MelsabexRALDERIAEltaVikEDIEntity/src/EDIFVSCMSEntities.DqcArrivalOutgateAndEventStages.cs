/*
 * Gives the partial EDIFVSCMSEntities class a set of pass-through methods for staged records. Each
 * method forwards its arguments, unchanged and in the same order, to the method of the same name
 * on EDIFVSCMS_DQC_Entities_Instance, and returns that call's ObjectResult as it is. The methods
 * are grouped by stage kind: outgate, arrival, Repuve, arrival inspection, papered, load outgating
 * and staged for shipment. Each group has some of these: fetch by authorization ID, authorization
 * request ID, location ID or dqcID, plus insert and update. Further wrappers cover event rows,
 * event-to-stage-table cross-references and an authorization request error message. No state is
 * kept or changed here beyond that shared instance, and the code here requires no call order.
 */
using System;

using System.Data.Objects;

using Melsabex.RALDERIA.EltaVik.EDI.Entity;

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel {
    public partial class EDIFVSCMSEntities : IDisposable {

        #region dqc_spOutgateStageFetchByAuthorizationID

        /// <summary>
        /// Passes authorizationID, null included, straight to the inner method, with no check at
        /// this level. A null or unmatched ID gets whatever rows the inner call yields, which may
        /// be none.
        /// </summary>
        public ObjectResult<dqc_spOutgateStageFetchByAuthorizationID_Result> dqc_spOutgateStageFetchByAuthorizationID(Nullable<int> authorizationID) {
            // An ObjectResult can be enumerated only once. A caller that needs the outgate rows
            // twice should copy them first, for example with ToList.
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spOutgateStageFetchByAuthorizationID(authorizationID);
        }

        #endregion

        #region dqc_spOutgateStageFetchByAuthorizationRequestID

        /// <summary>
        /// Works like the authorization-ID fetch above, but keyed on authorizationRequestID. Both
        /// keys are Nullable&lt;int&gt;, so passing one where the other belongs compiles without
        /// warning and silently queries by the wrong key.
        /// </summary>
        public ObjectResult<dqc_spOutgateStageFetchByAuthorizationRequestID_Result> dqc_spOutgateStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID) {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spOutgateStageFetchByAuthorizationRequestID(authorizationRequestID);
        }

        #endregion

        #region dqc_spOutgateStageFetchByLocationID

        /// <summary>
        /// Fetches outgate stage rows for one location. A null locationID is forwarded as it is,
        /// and this wrapper does not decide what that returns.
        /// </summary>
        public ObjectResult<dqc_spOutgateStageFetchByLocationID_Result> dqc_spOutgateStageFetchByLocationID(Nullable<int> locationID) {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spOutgateStageFetchByLocationID(locationID);
        }

        #endregion

        #region dqc_spOutgateStageInsert

        /// <summary>
        /// The insert takes the 20 parameters that every stage insert here shares, stageID through
        /// dQCReprocessCount, then four outgate-only values: vinToken, possessor, carrierID and
        /// comments. That makes 24 in all. Nullable types let any of them be sent as null.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spOutgateStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vinToken, string possessor, Nullable<int> carrierID, string comments) {
            // Forwarding is positional, so this argument list must keep the inner method's
            // parameter order. Many neighbours share a type, such as the run of Nullable<int> IDs,
            // so a swap would still compile.
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spOutgateStageInsert(stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vinToken, possessor, carrierID, comments);
        }

        #endregion

        #region dqc_spOutgateStageUpdate

        /// <summary>
        /// Has the same parameters as the outgate insert, with dqcID added in front, for 25 in
        /// total. It returns Nullable&lt;int&gt; where the insert returns Nullable&lt;decimal&gt;,
        /// so code that handles both results must not assume one element type.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spOutgateStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vinToken, string possessor, Nullable<int> carrierID, string comments)
        {
            // @operator is the C# verbatim form of a keyword used as a name. It reaches the inner
            // call as an ordinary string argument.
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spOutgateStageUpdate(dqcID, stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vinToken, possessor, carrierID, comments);
        }

        #endregion

        #region dqc_spArrivalStageFetchByAuthorizationID

        /// <summary>
        /// Arrival stage fetch keyed on authorizationID. Its result row type is specific to this
        /// fetch and is not shared with the outgate fetches, even though the key is the same.
        /// </summary>
        public ObjectResult<dqc_spArrivalStageFetchByAuthorizationID_Result> dqc_spArrivalStageFetchByAuthorizationID(Nullable<int> authorizationID) {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spArrivalStageFetchByAuthorizationID(authorizationID);
        }
        #endregion

        #region dqc_spArrivalStageFetchByAuthorizationRequestID

        /// <summary>
        /// Arrival stage fetch keyed on authorizationRequestID. It forwards the value as it is,
        /// including null.
        /// </summary>
        public ObjectResult<dqc_spArrivalStageFetchByAuthorizationRequestID_Result> dqc_spArrivalStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID) {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spArrivalStageFetchByAuthorizationRequestID(authorizationRequestID);
        }

        #endregion

        #region dqc_spArrivalStageFetchByID

        /// <summary>
        /// Fetch by dqcID, the same identifier that the arrival update takes as its first
        /// parameter. The update path can look up a row with this call and then write it back under
        /// that dqcID.
        /// </summary>
        public ObjectResult<dqc_spArrivalStageFetchByID_Result> dqc_spArrivalStageFetchByID(Nullable<int> dqcID) {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spArrivalStageFetchByID(dqcID);
        }
        #endregion

        #region dqc_spArrivalStageFetchByLocationID

        /// <summary>
        /// Arrival stage fetch by location. It forwards the value as it is, including null.
        /// </summary>
        public ObjectResult<dqc_spArrivalStageFetchByLocationID_Result> dqc_spArrivalStageFetchByLocationID(Nullable<int> locationID) {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spArrivalStageFetchByLocationID(locationID);
        }

        #endregion

        #region dqc_spArrivalStageInsert

        /// <summary>
        /// The arrival insert extends the shared 20 parameters with eight arrival values: vIN,
        /// token, sCAC, carrierID, parkZoneID, bayLocation, eDIComments and fleetID. That makes 28
        /// in all. Unlike outgate, the vehicle identifier and the token arrive as two separate
        /// strings.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spArrivalStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, string token, string sCAC, Nullable<int> carrierID, Nullable<int> parkZoneID, string bayLocation, string eDIComments, Nullable<int> fleetID)
        {
            // This passes 28 arguments in the declared order. Adding or removing an arrival field
            // means changing this signature and this call together, or the later positions shift.
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spArrivalStageInsert(stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vIN, token, sCAC, carrierID, parkZoneID, bayLocation, eDIComments, fleetID);
        }

        #endregion

        #region dqc_spArrivalStageUpdate

        /// <summary>
        /// The arrival update is the insert's 28 parameters with dqcID first, for 29 in total.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spArrivalStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, string token, string sCAC, Nullable<int> carrierID, Nullable<int> parkZoneID, string bayLocation, string eDIComments, Nullable<int> fleetID)
        {
            // This forwards all 29 arguments and returns the inner ObjectResult<Nullable<int>>
            // without reading it.
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spArrivalStageUpdate(dqcID, stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vIN, token, sCAC, carrierID, parkZoneID, bayLocation, eDIComments, fleetID);
        }

        #endregion
        #region dqc_spOutgateStageFetchByID

        /// <summary>
        /// The outgate fetch by dqcID, placed after the arrival group. It follows the same
        /// single-argument forwarding pattern.
        /// </summary>
        public ObjectResult<dqc_spOutgateStageFetchByID_Result> dqc_spOutgateStageFetchByID(Nullable<int> dqcID) {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spOutgateStageFetchByID(dqcID);
        }

        #endregion

        #region dqc_spRepuveStageFetchByAuthorizationID

        /// <summary>
        /// Repuve stage fetch keyed on authorizationID. It forwards the value as it is and returns
        /// the inner result.
        /// </summary>
        public ObjectResult<dqc_spRepuveStageFetchByAuthorizationID_Result> dqc_spRepuveStageFetchByAuthorizationID(Nullable<int> authorizationID) {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spRepuveStageFetchByAuthorizationID(authorizationID);
        }

        #endregion

        #region dqc_spRepuveStageFetchByAuthorizationRequestID

        /// <summary>
        /// Repuve stage fetch keyed on authorizationRequestID. It forwards the value as it is,
        /// including null.
        /// </summary>
        public ObjectResult<dqc_spRepuveStageFetchByAuthorizationRequestID_Result> dqc_spRepuveStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID) {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spRepuveStageFetchByAuthorizationRequestID(authorizationRequestID);
        }

        #endregion

        #region dqc_spRepuveStageFetchByID

        /// <summary>
        /// Repuve stage fetch by dqcID. It pairs with the Repuve update, which takes the same
        /// identifier as its first parameter.
        /// </summary>
        public ObjectResult<dqc_spRepuveStageFetchByID_Result> dqc_spRepuveStageFetchByID(Nullable<int> dqcID) {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spRepuveStageFetchByID(dqcID);
        }

        #endregion

        #region dqc_spRepuveStageFetchByLocationID

        /// <summary>
        /// Repuve stage fetch by location. It forwards the value as it is, including null.
        /// </summary>
        public ObjectResult<dqc_spRepuveStageFetchByLocationID_Result> dqc_spRepuveStageFetchByLocationID(Nullable<int> locationID) {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spRepuveStageFetchByLocationID(locationID);
        }

        #endregion

        #region dqc_spRepuveStageInsert

        /// <summary>
        /// The Repuve insert adds four values to the shared 20: vIN, tID, fCI and statusID, for 24
        /// in total. statusID is the only non-string value among them.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spRepuveStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, string tID, string fCI, Nullable<int> statusID) {
            // The argument order matches the declaration exactly. Keep it in step with the inner
            // method when either side changes.
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spRepuveStageInsert(stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vIN, tID, fCI, statusID);
        }

        #endregion

        #region dqc_spRepuveStageUpdate

        /// <summary>
        /// The Repuve update adds dqcID in front of the 24 insert parameters, for 25 in total, and
        /// returns Nullable&lt;int&gt; results.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spRepuveStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, string tID, string fCI, Nullable<int> statusID)
        {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spRepuveStageUpdate(dqcID, stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vIN, tID, fCI, statusID);
        }

        #endregion

        #region dqc_spArrivalInspectionStageFetchByAuthorizationID

        /// <summary>
        /// Arrival inspection fetch keyed on authorizationID. It forwards the value as it is and
        /// returns the inner result.
        /// </summary>
        public ObjectResult<dqc_spArrivalInspectionStageFetchByAuthorizationID_Result> dqc_spArrivalInspectionStageFetchByAuthorizationID(Nullable<int> authorizationID) {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spArrivalInspectionStageFetchByAuthorizationID(authorizationID);
        }

        #endregion

        #region dqc_spArrivalInspectionStageFetchByAuthorizationRequestID

        /// <summary>
        /// Arrival inspection fetch keyed on authorizationRequestID. It forwards the value as it
        /// is, including null.
        /// </summary>
        public ObjectResult<dqc_spArrivalInspectionStageFetchByAuthorizationRequestID_Result> dqc_spArrivalInspectionStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID) {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spArrivalInspectionStageFetchByAuthorizationRequestID(authorizationRequestID);
        }

        #endregion

        #region dqc_spArrivalInspectionStageFetchByLocationID

        /// <summary>
        /// Arrival inspection fetch by location. It forwards the value as it is, including null.
        /// </summary>
        public ObjectResult<dqc_spArrivalInspectionStageFetchByLocationID_Result> dqc_spArrivalInspectionStageFetchByLocationID(Nullable<int> locationID) {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spArrivalInspectionStageFetchByLocationID(locationID);
        }

        #endregion

        #region dqc_spArrivalInspectionStageUpdate

        /// <summary>
        /// The arrival inspection update has the widest signature here: dqcID, the shared 20, then
        /// 13 more, for 34 in total. The extras are parkZoneID, vinToken, statusID, comments and
        /// carrierID, then paired area, type and severity IDs, each with a Sub variant, then
        /// claimID and causeID.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spArrivalInspectionStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, Nullable<int> parkZoneID, string vinToken, Nullable<int> statusID, string comments, Nullable<int> carrierID, Nullable<int> areaID, Nullable<int> areaSubID, Nullable<int> typeID, Nullable<int> typeSubID, Nullable<int> severityID, Nullable<int> severitySubID, Nullable<int> claimID, Nullable<int> causeID) {
            // Ten of the last thirteen arguments are Nullable<int>, and the Sub IDs sit next to
            // their main IDs. Swapping areaID with areaSubID, for example, compiles and sends each
            // value to the other's column.
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spArrivalInspectionStageUpdate(dqcID, stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, parkZoneID, vinToken, statusID, comments, carrierID, areaID, areaSubID, typeID, typeSubID, severityID, severitySubID, claimID, causeID);
        }

        #endregion

        #region dqc_spPaperedStageFetchByAuthorizationID

        /// <summary>
        /// Papered stage fetch keyed on authorizationID. It forwards the value as it is and returns
        /// the inner result.
        /// </summary>
        public ObjectResult<dqc_spPaperedStageFetchByAuthorizationID_Result> dqc_spPaperedStageFetchByAuthorizationID(Nullable<int> authorizationID) {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spPaperedStageFetchByAuthorizationID(authorizationID);
        }

        #endregion

        #region dqc_spPaperedStageFetchByAuthorizationRequestID

        /// <summary>
        /// Papered stage fetch keyed on authorizationRequestID. It forwards the value as it is,
        /// including null.
        /// </summary>
        public ObjectResult<dqc_spPaperedStageFetchByAuthorizationRequestID_Result> dqc_spPaperedStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID) {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spPaperedStageFetchByAuthorizationRequestID(authorizationRequestID);
        }

        #endregion

        #region dqc_spPaperedStageFetchByID

        /// <summary>
        /// Papered stage fetch by dqcID. It pairs with the papered update, which takes the same
        /// identifier first.
        /// </summary>
        public ObjectResult<dqc_spPaperedStageFetchByID_Result> dqc_spPaperedStageFetchByID(Nullable<int> dqcID) {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spPaperedStageFetchByID(dqcID);
        }
        #endregion

        #region dqc_spPaperedStageFetchByLocationID

        /// <summary>
        /// Papered stage fetch by location. It forwards the value as it is, including null.
        /// </summary>
        public ObjectResult<dqc_spPaperedStageFetchByLocationID_Result> dqc_spPaperedStageFetchByLocationID(Nullable<int> locationID) {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spPaperedStageFetchByLocationID(locationID);
        }

        #endregion



        #region dqc_spPaperedStageInsert

		/// <summary>
		/// The papered insert adds vinToken, bayLocation, parkZoneID and token to the shared 20,
		/// for 24 in total. This ordering differs from staged for shipment, where parkZoneID comes
		/// before bayLocation.
		/// </summary>
		public ObjectResult<Nullable<decimal>> dqc_spPaperedStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vinToken, string bayLocation, Nullable<int> parkZoneID, string token)
		{
            // The arguments go through in the declared order. Both token strings are passed
            // separately and are not combined here.
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spPaperedStageInsert(stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vinToken, bayLocation, parkZoneID, token);
        }

        #endregion

        #region dqc_spPaperedStageUpdate

		/// <summary>
		/// The papered update adds dqcID in front of the 24 insert parameters, for 25 in total.
		/// </summary>
		public ObjectResult<Nullable<int>> dqc_spPaperedStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vinToken, string bayLocation, Nullable<int> parkZoneID, string token)
		{
            // This forwards all 25 arguments as they are and returns the inner
            // ObjectResult<Nullable<int>>.
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spPaperedStageUpdate(dqcID, stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vinToken, bayLocation, parkZoneID, token);
        }

        #endregion

        #region dqc_spLoadOutgatingStageFetchByAuthorizationID

        /// <summary>
        /// Load outgating fetch keyed on authorizationID. It forwards the value as it is and
        /// returns the inner result.
        /// </summary>
        public ObjectResult<dqc_spLoadOutgatingStageFetchByAuthorizationID_Result> dqc_spLoadOutgatingStageFetchByAuthorizationID(Nullable<int> authorizationID) {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spLoadOutgatingStageFetchByAuthorizationID(authorizationID);
        }

        #endregion

        #region dqc_spLoadOutgatingStageFetchByAuthorizationRequestID

        /// <summary>
        /// Load outgating fetch keyed on authorizationRequestID. It forwards the value as it is,
        /// including null.
        /// </summary>
        public ObjectResult<dqc_spLoadOutgatingStageFetchByAuthorizationRequestID_Result> dqc_spLoadOutgatingStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID) {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spLoadOutgatingStageFetchByAuthorizationRequestID(authorizationRequestID);
        }

        #endregion

        #region dqc_spLoadOutgatingStageFetchByID

        /// <summary>
        /// Load outgating fetch by dqcID. It pairs with the load outgating update below.
        /// </summary>
        public ObjectResult<dqc_spLoadOutgatingStageFetchByID_Result> dqc_spLoadOutgatingStageFetchByID(Nullable<int> dqcID) {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spLoadOutgatingStageFetchByID(dqcID);
        }

        #endregion

        #region dqc_spLoadOutgatingStageFetchByLocationID

        /// <summary>
        /// Load outgating fetch by location. It forwards the value as it is, including null.
        /// </summary>
        public ObjectResult<dqc_spLoadOutgatingStageFetchByLocationID_Result> dqc_spLoadOutgatingStageFetchByLocationID(Nullable<int> locationID) {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spLoadOutgatingStageFetchByLocationID(locationID);
        }

        #endregion

        #region dqc_spLoadOutgatingStageInsert

        /// <summary>
        /// The smallest stage insert: the shared 20 parameters plus a single loadID string, for 21
        /// in total. No vehicle token, carrier or park zone is passed for this stage.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spLoadOutgatingStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string loadID) {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spLoadOutgatingStageInsert(stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, loadID);
        }

        #endregion

        #region dqc_spLoadOutgatingStageUpdate

        /// <summary>
        /// The load outgating update is dqcID plus the 21 insert parameters, for 22 in total.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spLoadOutgatingStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string loadID) {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spLoadOutgatingStageUpdate(dqcID, stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, loadID);
        }

        #endregion

        #region dqc_spEventUpdate
        /// <summary>
        /// Event update: fdEventID selects the event, and the three strings are passed as they are.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spEventUpdate(Nullable<int> fdEventID, string fdEventName, string fdEventDescription, string fdAuthorizationWebLink) {
            // The result type is ObjectResult<Nullable<int>>, the same element type the stage
            // updates return.
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spEventUpdate(fdEventID, fdEventName, fdEventDescription, fdAuthorizationWebLink);
        }
        #endregion
        #region dqc_spEventInsert

        /// <summary>
        /// Event insert takes the same three strings as the update but no ID. It returns
        /// Nullable&lt;decimal&gt;, in line with the stage inserts.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spEventInsert(string fdEventName, string fdEventDescription, string fdAuthorizationWebLink) {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spEventInsert(fdEventName, fdEventDescription, fdAuthorizationWebLink);
        }

        #endregion

        #region dqc_spEventLookupSelectAll
         /// <summary>
         /// Takes no arguments, so every call forwards an identical request to the inner method.
         /// </summary>
         public ObjectResult<dqc_spEventLookupSelectAll_Result> dqc_spEventLookupSelectAll() {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spEventLookupSelectAll();
        }

        #endregion

        #region dqc_spEventStageTableXrefSelectAll

        /// <summary>
        /// Cross-reference fetch with no filter. Like the event lookup, it passes nothing and
        /// returns the inner result unchanged.
        /// </summary>
        public ObjectResult<dqc_spEventStageTableXrefSelectAll_Result> dqc_spEventStageTableXrefSelectAll() {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spEventStageTableXrefSelectAll();
        }

        #endregion

        #region dqc_spEventStageTableXrefInsert

        /// <summary>
        /// The cross-reference insert takes fdEventID and six strings: event, DQC stage table name,
        /// stage table name, console page, authorization web link and alert type code. The two
        /// table-name strings are adjacent, so swapping them compiles.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spEventStageTableXrefInsert(Nullable<int> fdEventID, string fdEvent, string fdDQCStageTableName, string fdStageTableName, string fdConsolePage,  string fdAuthorizationWebLink, string fdAlertTypeCode) {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spEventStageTableXrefInsert(fdEventID, fdEvent, fdDQCStageTableName, fdStageTableName, fdConsolePage, fdAuthorizationWebLink, fdAlertTypeCode);
		}

        #endregion

        #region dqc_spEventStageTableXrefUpdate
        /// <summary>
        /// The cross-reference update is the insert's seven parameters with fdEventStageTableXrefID
        /// in front, for eight in total.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spEventStageTableXrefUpdate(Nullable<int> fdEventStageTableXrefID, Nullable<int> fdEventID, string fdEvent, string fdDQCStageTableName, string fdStageTableName, string fdConsolePage, string fdAuthorizationWebLink, string fdAlertTypeCode) {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spEventStageTableXrefUpdate(fdEventStageTableXrefID, fdEventID, fdEvent, fdDQCStageTableName, fdStageTableName, fdConsolePage, fdAuthorizationWebLink, fdAlertTypeCode);
        }
        #endregion

        #region spAuthorizationRequestUpdateErrorMessageByAuthorizationID

        /// <summary>
        /// Takes authorizationRequestID, not an authorization ID, and forwards it with
        /// errorMessage. It returns Nullable&lt;decimal&gt;, the same element type as the inserts,
        /// not the Nullable&lt;int&gt; of the updates.
        /// </summary>
        public ObjectResult<Nullable<decimal>> spAuthorizationRequestUpdateErrorMessageByAuthorizationID(Nullable<int> authorizationRequestID, string errorMessage) {
            return this.EDIFVSCMS_DQC_Entities_Instance.spAuthorizationRequestUpdateErrorMessageByAuthorizationID(authorizationRequestID, errorMessage);
        }

        #endregion

        #region dqc_spStagedForShipmentStageFetchByID
        /// <summary>
        /// Staged-for-shipment fetch by dqcID. It forwards the value as it is and returns the inner
        /// result.
        /// </summary>
        public ObjectResult<dqc_spStagedForShipmentStageFetchByID_Result> dqc_spStagedForShipmentStageFetchByID(Nullable<int> dqcID) {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spStagedForShipmentStageFetchByID(dqcID);
        }

        #endregion

        #region dqc_spStagedForShipmentStageFetchByAuthorizationRequestID
        /// <summary>
        /// Staged-for-shipment fetch keyed on authorizationRequestID. It forwards the value as it
        /// is, including null.
        /// </summary>
        public ObjectResult<dqc_spStagedForShipmentStageFetchByAuthorizationRequestID_Result> dqc_spStagedForShipmentStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID) {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spStagedForShipmentStageFetchByAuthorizationRequestID(authorizationRequestID);
        }

        #endregion

        #region dqc_spStagedForShipmentStageFetchByAuthorizationID

        /// <summary>
        /// Staged-for-shipment fetch keyed on authorizationID. It forwards the value as it is,
        /// including null.
        /// </summary>
        public ObjectResult<dqc_spStagedForShipmentStageFetchByAuthorizationID_Result> dqc_spStagedForShipmentStageFetchByAuthorizationID(Nullable<int> authorizationID) {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spStagedForShipmentStageFetchByAuthorizationID(authorizationID);
        }

        #endregion

        #region dqc_spStagedForShipmentStageFetchByLocationID
        /// <summary>
        /// Staged-for-shipment fetch by location. It forwards the value as it is, including null.
        /// </summary>
        public ObjectResult<dqc_spStagedForShipmentStageFetchByLocationID_Result> dqc_spStagedForShipmentStageFetchByLocationID(Nullable<int> locationID) {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spStagedForShipmentStageFetchByLocationID(locationID);
        }

        #endregion

        #region dqc_spStagedForShipmentStageInsert

        /// <summary>
        /// Adds six values to the shared 20: vINToken, parkZoneID, bayLocation, eDIComments,
        /// destinationLocationID and carrierID, for 26 in total. destinationLocationID sits beside
        /// the shared locationID in type only, so the two must not be confused when building a
        /// call.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spStagedForShipmentStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vINToken, Nullable<int> parkZoneID, string bayLocation, string eDIComments, Nullable<int> destinationLocationID, Nullable<int> carrierID)
        {
            // This forwards all 26 arguments in order and returns the inner
            // ObjectResult<Nullable<decimal>> without enumerating it. Reading it is left to the
            // caller.
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spStagedForShipmentStageInsert(stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vINToken, parkZoneID, bayLocation, eDIComments, destinationLocationID, carrierID);
        }

        #endregion
    }
}

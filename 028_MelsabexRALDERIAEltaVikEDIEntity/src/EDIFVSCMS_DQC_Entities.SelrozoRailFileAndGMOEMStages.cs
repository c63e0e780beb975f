/*
 * Wraps named database functions as typed methods on the EDIFVSCMS_DQC_Entities context, for two
 * kinds of staging record: SelrozoDeMexicoRailFileStage and GMOEMStage. Every method follows the
 * same path: it turns each argument into an ObjectParameter named for the function's parameter,
 * then passes the function name and those parameters to ExecuteFunction and returns the
 * ObjectResult it gets back. A null argument becomes a parameter that carries only a type and no
 * value, so the function receives NULL in that slot. Fetch methods take one integer key and yield
 * rows of a matching _Result type; the insert methods yield nullable decimals and the update
 * yields nullable integers. The methods share no fields and need no particular call order; they
 * rely only on the context they run on.
 */
using System;

using Melsabex.RALDERIA.EltaVik.EDI.Entity;
using System.Data.Objects;
using Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel;

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    public partial class EDIFVSCMS_DQC_Entities : BaseContext
    {
        /// <summary>
        /// Runs the rail-file-stage fetch function filtered by authorization ID and returns its
        /// rows as dqc_spSelrozoDeMexicoRailFileStageFetchByAuthorizationID_Result objects. For
        /// authorizationID = 42, the function receives AuthorizationID = 42. For null, it receives
        /// NULL, and which rows come back then is up to the function. The ObjectResult is a
        /// forward-only sequence, so a caller that needs the rows more than once should copy them
        /// into a list first.
        /// </summary>
        public ObjectResult<dqc_spSelrozoDeMexicoRailFileStageFetchByAuthorizationID_Result> dqc_spSelrozoDeMexicoRailFileStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            ObjectParameter AuthorizationIDParameter;
    
            // HasValue is tested rather than passing the nullable straight through. A nullable
            // with no value would give ObjectParameter nothing to infer a type from, so each case
            // gets its own constructor.
            if (authorizationID.HasValue)
            {
                // With a value, the parameter's type is inferred from the value, so 42 produces an
                // int parameter whose value is 42.
                AuthorizationIDParameter = new ObjectParameter("AuthorizationID", authorizationID);
            }
            else
            {
                // The type-only constructor leaves the value unset, so the function gets a
                // database NULL. typeof(int) still tells the command what type the slot has.
                AuthorizationIDParameter = new ObjectParameter("AuthorizationID", typeof(int));
            }
            // The first string must match the function's name in the model and "AuthorizationID"
            // must match its parameter name. A mismatch surfaces only at run time, when the call
            // is made.
            return this.ExecuteFunction<dqc_spSelrozoDeMexicoRailFileStageFetchByAuthorizationID_Result>("dqc_spSelrozoDeMexicoRailFileStageFetchByAuthorizationID", AuthorizationIDParameter);
        }
    
        /// <summary>
        /// Same pattern as the fetch by authorization ID, keyed on the authorization request
        /// instead. The row type is
        /// dqc_spSelrozoDeMexicoRailFileStageFetchByAuthorizationRequestID_Result. An
        /// authorizationRequestID of 7 is sent as AuthorizationRequestID = 7, and null is sent as
        /// NULL.
        /// </summary>
        public ObjectResult<dqc_spSelrozoDeMexicoRailFileStageFetchByAuthorizationRequestID_Result> dqc_spSelrozoDeMexicoRailFileStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            ObjectParameter AuthorizationRequestIDParameter;
    
            // Only the presence of a value is checked; zero and negative IDs are passed on
            // unchanged, and the function decides what they match.
            if (authorizationRequestID.HasValue)
            {
                AuthorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", authorizationRequestID);
            }
            else
            {
                // The null case keeps the int type, so the function receives a typed NULL instead
                // of a missing argument.
                AuthorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", typeof(int));
            }
            // The rows come back as
            // dqc_spSelrozoDeMexicoRailFileStageFetchByAuthorizationRequestID_Result objects. No
            // filtering or paging happens on this side.
            return this.ExecuteFunction<dqc_spSelrozoDeMexicoRailFileStageFetchByAuthorizationRequestID_Result>("dqc_spSelrozoDeMexicoRailFileStageFetchByAuthorizationRequestID", AuthorizationRequestIDParameter); 
        }
    
        /// <summary>
        /// Fetches rail-file-stage rows by their own identifier, sent under the parameter name
        /// "DqcID". The result type is a sequence even for a single key, so a caller that expects
        /// one row takes the first element and must handle an empty result when no row matches.
        /// </summary>
        public ObjectResult<dqc_spSelrozoDeMexicoRailFileStageFetchByID_Result> dqc_spSelrozoDeMexicoRailFileStageFetchByID(Nullable<int> dqcID)
        {
            ObjectParameter dqcIDParameter;
    
            if (dqcID.HasValue)
            {
                // "DqcID" is the exact spelling passed here and in the rail update below. The
                // GMOEM fetch by ID passes "DQCID", so each string has to follow its own
                // function's declaration.
                dqcIDParameter = new ObjectParameter("DqcID", dqcID);
            }
            else
            {
                // A null dqcID is forwarded as NULL instead of being rejected here, so a caller
                // that needs a row must supply a value.
                dqcIDParameter = new ObjectParameter("DqcID", typeof(int));
            }
            return this.ExecuteFunction<dqc_spSelrozoDeMexicoRailFileStageFetchByID_Result>("dqc_spSelrozoDeMexicoRailFileStageFetchByID", dqcIDParameter);
        }
    
        /// <summary>
        /// Fetches rail-file-stage rows by location, using the same LocationID name that the rail
        /// insert and update pass. For locationID = 15 the function gets LocationID = 15.
        /// </summary>
        public ObjectResult<dqc_spSelrozoDeMexicoRailFileStageFetchByLocationID_Result> dqc_spSelrozoDeMexicoRailFileStageFetchByLocationID(Nullable<int> locationID)
        {
            ObjectParameter locationIDParameter;
    
            if (locationID.HasValue)
            {
                // The boxed nullable holding the value is passed, and the parameter type is taken
                // from that value.
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
            // Returns dqc_spSelrozoDeMexicoRailFileStageFetchByLocationID_Result rows exactly as
            // the function produces them.
            return this.ExecuteFunction<dqc_spSelrozoDeMexicoRailFileStageFetchByLocationID_Result>("dqc_spSelrozoDeMexicoRailFileStageFetchByLocationID", locationIDParameter);
        }
    
        /// <summary>
        /// Inserts one rail-file-stage record through dqc_spSelrozoDeMexicoRailFileStageInsert. Its
        /// 23 arguments each become one named parameter, with NULL for any null argument, and the
        /// result is a sequence of nullable decimals taken from whatever the function returns.
        /// Nothing is checked on this side, so required fields and foreign keys are enforced, if at
        /// all, by the database function. Whatever the function changes happens as part of this
        /// call; nothing on the context tracks it.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spSelrozoDeMexicoRailFileStageInsert(Nullable<int> stageID, Nullable<int> eventSourceID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, string manufacturerCode, string destination, string origin, string bOL, string possessor, string unitPosition, string dealerCode, Nullable<System.DateTime> departureDate, string originCarrierSCAC, Nullable<int> locationID)
        {
            ObjectParameter stageIDParameter;
    
            // StageID follows the same rule as every other nullable here: a value is sent as is,
            // and null is sent as a typed NULL.
            if (stageID.HasValue)
            {
                stageIDParameter = new ObjectParameter("StageID", stageID);
            }
            else
            {
                stageIDParameter = new ObjectParameter("StageID", typeof(int));
            }
    
            ObjectParameter eventSourceIDParameter;
    
            // EventSourceID appears in the rail insert and update but not in the GMOEM insert,
            // which carries WorkDate in that position.
            if (eventSourceID.HasValue)
            {
                eventSourceIDParameter = new ObjectParameter("EventSourceID", eventSourceID);
            }
            else
            {
                eventSourceIDParameter = new ObjectParameter("EventSourceID", typeof(int));
            }
    
            ObjectParameter authorizationRequestIDParameter;
    
            if (authorizationRequestID.HasValue)
            {
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", authorizationRequestID);
            }
            else
            {
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", typeof(int));
            }
    
            ObjectParameter correctedStageIDParameter;
    
            if (correctedStageID.HasValue)
            {
                // CorrectedStageID is sent as given, for example 3 when set and NULL when not. No
                // check here ties it to StageID.
                correctedStageIDParameter = new ObjectParameter("CorrectedStageID", correctedStageID);
            }
            else
            {
                correctedStageIDParameter = new ObjectParameter("CorrectedStageID", typeof(int));
            }
    
            ObjectParameter dQCEventIDParameter;
    
            if (dQCEventID.HasValue)
            {
                dQCEventIDParameter = new ObjectParameter("DQCEventID", dQCEventID);
            }
            else
            {
                dQCEventIDParameter = new ObjectParameter("DQCEventID", typeof(int));
            }
    
            ObjectParameter dQCExplanationParameter;
    
            // Strings are tested against null only. An empty string "" is not null, so it is sent
            // as an empty string, while null is sent as NULL, and the two can be stored
            // differently.
            if (dQCExplanation != null)
            {
                dQCExplanationParameter = new ObjectParameter("DQCExplanation", dQCExplanation);
            }
            else
            {
                // typeof(string) gives the NULL parameter a string type, which matches the value
                // case.
                dQCExplanationParameter = new ObjectParameter("DQCExplanation", typeof(string));
            }
    
            ObjectParameter parentIDParameter;
    
            if (parentID.HasValue)
            {
                // ParentID is forwarded unchanged. Nothing here checks that it refers to an
                // existing record.
                parentIDParameter = new ObjectParameter("ParentID", parentID);
            }
            else
            {
                parentIDParameter = new ObjectParameter("ParentID", typeof(int));
            }
    
            ObjectParameter authorizationIDParameter;
    
            if (authorizationID.HasValue)
            {
                authorizationIDParameter = new ObjectParameter("AuthorizationID", authorizationID);
            }
            else
            {
                authorizationIDParameter = new ObjectParameter("AuthorizationID", typeof(int));
            }
    
            ObjectParameter markForDeleteParameter;
    
            // For Nullable<bool> fields, false and null are distinct. false is sent as the value
            // false, while null is sent as NULL, so leaving the argument unset is not the same as
            // clearing the flag.
            if (markForDelete.HasValue)
            {
                markForDeleteParameter = new ObjectParameter("MarkForDelete", markForDelete);
            }
            else
            {
                markForDeleteParameter = new ObjectParameter("MarkForDelete", typeof(bool));
            }
    
            ObjectParameter isModifiedParameter;
    
            if (isModified.HasValue)
            {
                // IsModified follows the same three-way rule as MarkForDelete: true, false or
                // NULL.
                isModifiedParameter = new ObjectParameter("IsModified", isModified);
            }
            else
            {
                isModifiedParameter = new ObjectParameter("IsModified", typeof(bool));
            }
    
            ObjectParameter reasonCategoryIDParameter;
    
            if (reasonCategoryID.HasValue)
            {
                reasonCategoryIDParameter = new ObjectParameter("ReasonCategoryID", reasonCategoryID);
            }
            else
            {
                reasonCategoryIDParameter = new ObjectParameter("ReasonCategoryID", typeof(int));
            }
    
            ObjectParameter dQCReprocessCountParameter;
    
            // A reprocess count of 0 is a real value and is sent as 0. Only null becomes NULL, so
            // callers that mean "not yet counted" must pass null rather than 0.
            if (dQCReprocessCount.HasValue)
            {
                dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", dQCReprocessCount);
            }
            else
            {
                dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", typeof(int));
            }
    
            ObjectParameter vINParameter;
    
            // The VIN is forwarded as is, with no trimming, case change or length check, so any
            // such rules belong to the caller or the database.
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            ObjectParameter manufacturerCodeParameter;
    
            if (manufacturerCode != null)
            {
                manufacturerCodeParameter = new ObjectParameter("ManufacturerCode", manufacturerCode);
            }
            else
            {
                manufacturerCodeParameter = new ObjectParameter("ManufacturerCode", typeof(string));
            }
    
            ObjectParameter destinationParameter;
    
            if (destination != null)
            {
                destinationParameter = new ObjectParameter("Destination", destination);
            }
            else
            {
                destinationParameter = new ObjectParameter("Destination", typeof(string));
            }
    
            ObjectParameter originParameter;
    
            if (origin != null)
            {
                originParameter = new ObjectParameter("Origin", origin);
            }
            else
            {
                originParameter = new ObjectParameter("Origin", typeof(string));
            }
    
            ObjectParameter bOLParameter;
    
            // The BOL argument is passed under the name "BOL". As with all the string fields, an
            // empty string goes through as an empty string.
            if (bOL != null)
            {
                bOLParameter = new ObjectParameter("BOL", bOL);
            }
            else
            {
                bOLParameter = new ObjectParameter("BOL", typeof(string));
            }
    
            ObjectParameter possessorParameter;
    
            if (possessor != null)
            {
                possessorParameter = new ObjectParameter("Possessor", possessor);
            }
            else
            {
                possessorParameter = new ObjectParameter("Possessor", typeof(string));
            }
    
            ObjectParameter unitPositionParameter;
    
            if (unitPosition != null)
            {
                unitPositionParameter = new ObjectParameter("UnitPosition", unitPosition);
            }
            else
            {
                unitPositionParameter = new ObjectParameter("UnitPosition", typeof(string));
            }
    
            ObjectParameter dealerCodeParameter;
    
            if (dealerCode != null)
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", dealerCode);
            }
            else
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", typeof(string));
            }
    
            ObjectParameter departureDateParameter;
    
            // A departure date is forwarded with its full date and time. Any precision or range
            // limits of the database column apply when the function runs, not here.
            if (departureDate.HasValue)
            {
                departureDateParameter = new ObjectParameter("DepartureDate", departureDate);
            }
            else
            {
                // The null case uses typeof(System.DateTime), the non-nullable type, with no
                // value, which produces a NULL date.
                departureDateParameter = new ObjectParameter("DepartureDate", typeof(System.DateTime));
            }
    
            ObjectParameter originCarrierSCACParameter;
    
            // OriginCarrierSCAC is a plain string and follows the same null-versus-empty rule as
            // the other text fields.
            if (originCarrierSCAC != null)
            {
                originCarrierSCACParameter = new ObjectParameter("OriginCarrierSCAC", originCarrierSCAC);
            }
            else
            {
                originCarrierSCACParameter = new ObjectParameter("OriginCarrierSCAC", typeof(string));
            }
    
            ObjectParameter locationIDParameter;
    
            // LocationID is the last field and uses the same parameter name as the rail fetch by
            // location, so rows inserted with a given value can later be fetched through that
            // method.
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            // The parameters are listed in the same order as the method's arguments. The
            // ObjectResult<Nullable<decimal>> holds whatever single-column values the function
            // selects, and a caller that reads an inserted key from it takes the first element and
            // must allow for null.
            return this.ExecuteFunction<Nullable<decimal>>("dqc_spSelrozoDeMexicoRailFileStageInsert", stageIDParameter, eventSourceIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vINParameter, manufacturerCodeParameter, destinationParameter, originParameter, bOLParameter, possessorParameter, unitPositionParameter, dealerCodeParameter, departureDateParameter, originCarrierSCACParameter, locationIDParameter);
        }
    
        /// <summary>
        /// Updates a rail-file-stage record through dqc_spSelrozoDeMexicoRailFileStageUpdate. It
        /// takes the same 23 fields as the insert, in the same order, preceded by dqcID, sent under
        /// the same "DqcID" name as the rail fetch by ID. Every field is sent on each call, and a
        /// null argument arrives as NULL. The result is a sequence of nullable integers from the
        /// function.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spSelrozoDeMexicoRailFileStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> eventSourceID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, string manufacturerCode, string destination, string origin, string bOL, string possessor, string unitPosition, string dealerCode, Nullable<System.DateTime> departureDate, string originCarrierSCAC, Nullable<int> locationID)
        {
            ObjectParameter dqcIDParameter;
    
            if (dqcID.HasValue)
            {
                // dqcID is the first parameter sent and uses the same "DqcID" spelling as the rail
                // fetch by ID.
                dqcIDParameter = new ObjectParameter("DqcID", dqcID);
            }
            else
            {
                // A null dqcID is not rejected here. It is sent as NULL, and the function decides
                // what that does.
                dqcIDParameter = new ObjectParameter("DqcID", typeof(int));
            }
    
            ObjectParameter stageIDParameter;
    
            // From StageID on, the parameters match the rail insert one for one, with the same
            // names and the same null handling.
            if (stageID.HasValue)
            {
                stageIDParameter = new ObjectParameter("StageID", stageID);
            }
            else
            {
                stageIDParameter = new ObjectParameter("StageID", typeof(int));
            }
    
            ObjectParameter eventSourceIDParameter;
    
            if (eventSourceID.HasValue)
            {
                eventSourceIDParameter = new ObjectParameter("EventSourceID", eventSourceID);
            }
            else
            {
                eventSourceIDParameter = new ObjectParameter("EventSourceID", typeof(int));
            }
    
            ObjectParameter authorizationRequestIDParameter;
    
            if (authorizationRequestID.HasValue)
            {
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", authorizationRequestID);
            }
            else
            {
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", typeof(int));
            }
    
            ObjectParameter correctedStageIDParameter;
    
            if (correctedStageID.HasValue)
            {
                correctedStageIDParameter = new ObjectParameter("CorrectedStageID", correctedStageID);
            }
            else
            {
                correctedStageIDParameter = new ObjectParameter("CorrectedStageID", typeof(int));
            }
    
            ObjectParameter dQCEventIDParameter;
    
            if (dQCEventID.HasValue)
            {
                dQCEventIDParameter = new ObjectParameter("DQCEventID", dQCEventID);
            }
            else
            {
                dQCEventIDParameter = new ObjectParameter("DQCEventID", typeof(int));
            }
    
            ObjectParameter dQCExplanationParameter;
    
            // As in the insert, an empty explanation is sent as an empty string while null is sent
            // as NULL. Because every field is sent on each call, a null here is passed to the
            // function as a NULL explanation and does not mean "leave unchanged" unless the
            // function treats NULL that way.
            if (dQCExplanation != null)
            {
                dQCExplanationParameter = new ObjectParameter("DQCExplanation", dQCExplanation);
            }
            else
            {
                dQCExplanationParameter = new ObjectParameter("DQCExplanation", typeof(string));
            }
    
            ObjectParameter parentIDParameter;
    
            if (parentID.HasValue)
            {
                parentIDParameter = new ObjectParameter("ParentID", parentID);
            }
            else
            {
                parentIDParameter = new ObjectParameter("ParentID", typeof(int));
            }
    
            ObjectParameter authorizationIDParameter;
    
            if (authorizationID.HasValue)
            {
                authorizationIDParameter = new ObjectParameter("AuthorizationID", authorizationID);
            }
            else
            {
                authorizationIDParameter = new ObjectParameter("AuthorizationID", typeof(int));
            }
    
            ObjectParameter markForDeleteParameter;
    
            // MarkForDelete set to true, false or null gives three different values in the
            // function call, exactly as in the insert.
            if (markForDelete.HasValue)
            {
                markForDeleteParameter = new ObjectParameter("MarkForDelete", markForDelete);
            }
            else
            {
                markForDeleteParameter = new ObjectParameter("MarkForDelete", typeof(bool));
            }
    
            ObjectParameter isModifiedParameter;
    
            if (isModified.HasValue)
            {
                isModifiedParameter = new ObjectParameter("IsModified", isModified);
            }
            else
            {
                isModifiedParameter = new ObjectParameter("IsModified", typeof(bool));
            }
    
            ObjectParameter reasonCategoryIDParameter;
    
            if (reasonCategoryID.HasValue)
            {
                reasonCategoryIDParameter = new ObjectParameter("ReasonCategoryID", reasonCategoryID);
            }
            else
            {
                reasonCategoryIDParameter = new ObjectParameter("ReasonCategoryID", typeof(int));
            }
    
            ObjectParameter dQCReprocessCountParameter;
    
            // A reprocess count of 0 is sent as 0. Only a missing value becomes NULL.
            if (dQCReprocessCount.HasValue)
            {
                dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", dQCReprocessCount);
            }
            else
            {
                dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", typeof(int));
            }
    
            ObjectParameter vINParameter;
    
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            ObjectParameter manufacturerCodeParameter;
    
            if (manufacturerCode != null)
            {
                manufacturerCodeParameter = new ObjectParameter("ManufacturerCode", manufacturerCode);
            }
            else
            {
                manufacturerCodeParameter = new ObjectParameter("ManufacturerCode", typeof(string));
            }
    
            ObjectParameter destinationParameter;
    
            if (destination != null)
            {
                destinationParameter = new ObjectParameter("Destination", destination);
            }
            else
            {
                destinationParameter = new ObjectParameter("Destination", typeof(string));
            }
    
            ObjectParameter originParameter;
    
            if (origin != null)
            {
                originParameter = new ObjectParameter("Origin", origin);
            }
            else
            {
                originParameter = new ObjectParameter("Origin", typeof(string));
            }
    
            ObjectParameter bOLParameter;
    
            if (bOL != null)
            {
                bOLParameter = new ObjectParameter("BOL", bOL);
            }
            else
            {
                bOLParameter = new ObjectParameter("BOL", typeof(string));
            }
    
            ObjectParameter possessorParameter;
    
            if (possessor != null)
            {
                possessorParameter = new ObjectParameter("Possessor", possessor);
            }
            else
            {
                possessorParameter = new ObjectParameter("Possessor", typeof(string));
            }
    
            ObjectParameter unitPositionParameter;
    
            if (unitPosition != null)
            {
                unitPositionParameter = new ObjectParameter("UnitPosition", unitPosition);
            }
            else
            {
                unitPositionParameter = new ObjectParameter("UnitPosition", typeof(string));
            }
    
            ObjectParameter dealerCodeParameter;
    
            if (dealerCode != null)
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", dealerCode);
            }
            else
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", typeof(string));
            }
    
            ObjectParameter departureDateParameter;
    
            // The departure date is forwarded unchanged, and null becomes a NULL of type DateTime.
            if (departureDate.HasValue)
            {
                departureDateParameter = new ObjectParameter("DepartureDate", departureDate);
            }
            else
            {
                departureDateParameter = new ObjectParameter("DepartureDate", typeof(System.DateTime));
            }
    
            ObjectParameter originCarrierSCACParameter;
    
            if (originCarrierSCAC != null)
            {
                originCarrierSCACParameter = new ObjectParameter("OriginCarrierSCAC", originCarrierSCAC);
            }
            else
            {
                originCarrierSCACParameter = new ObjectParameter("OriginCarrierSCAC", typeof(string));
            }
    
            ObjectParameter locationIDParameter;
    
            // LocationID closes the list, matching the insert, so both calls carry the same set of
            // record fields.
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            // Returns ObjectResult<Nullable<int>>, in contrast to the insert's decimal result.
            // What the integer stands for comes from the function's own select, and an empty
            // sequence is possible if it selects nothing.
            return this.ExecuteFunction<Nullable<int>>("dqc_spSelrozoDeMexicoRailFileStageUpdate", dqcIDParameter, stageIDParameter, eventSourceIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vINParameter, manufacturerCodeParameter, destinationParameter, originParameter, bOLParameter, possessorParameter, unitPositionParameter, dealerCodeParameter, departureDateParameter, originCarrierSCACParameter, locationIDParameter);
        }
    
        /// <summary>
        /// Runs the GMOEM-stage fetch by authorization ID and returns
        /// dqc_spGMOEMStageFetchByAuthorizationID_Result rows. The null handling is the same as in
        /// the rail version: 42 is sent as 42, and null is sent as a typed NULL.
        /// </summary>
        public ObjectResult<dqc_spGMOEMStageFetchByAuthorizationID_Result> dqc_spGMOEMStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            ObjectParameter authorizationIDParameter;
    
            // Only HasValue decides the branch, so 0 is sent as a real ID.
            if (authorizationID.HasValue)
            {
                authorizationIDParameter = new ObjectParameter("AuthorizationID", authorizationID);
            }
            else
            {
                authorizationIDParameter = new ObjectParameter("AuthorizationID", typeof(int));
            }
    
            // The function name and the parameter name "AuthorizationID" must both match the
            // model's declaration for this GMOEM function.
            return this.ExecuteFunction<dqc_spGMOEMStageFetchByAuthorizationID_Result>("dqc_spGMOEMStageFetchByAuthorizationID", authorizationIDParameter);
        }
    
        /// <summary>
        /// Fetches GMOEM-stage rows by authorization request ID and returns
        /// dqc_spGMOEMStageFetchByAuthorizationRequestID_Result objects.
        /// </summary>
        public ObjectResult<dqc_spGMOEMStageFetchByAuthorizationRequestID_Result> dqc_spGMOEMStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            ObjectParameter authorizationRequestIDParameter;
    
            if (authorizationRequestID.HasValue)
            {
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", authorizationRequestID);
            }
            else
            {
                // A missing request ID becomes a typed NULL, which keeps the call valid. What
                // matches then depends on the function.
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", typeof(int));
            }
            // The result is read forward only, once. Callers that need to count the rows and then
            // loop over them should materialise the result first.
            return this.ExecuteFunction<dqc_spGMOEMStageFetchByAuthorizationRequestID_Result>("dqc_spGMOEMStageFetchByAuthorizationRequestID", authorizationRequestIDParameter);
        }
    
        /// <summary>
        /// Fetches GMOEM-stage rows by their identifier. The parameter is named "DQCID", all in
        /// capitals, which differs from the "DqcID" used by the rail fetch by ID. The string has to
        /// match this function's own parameter name.
        /// </summary>
        public ObjectResult<dqc_spGMOEMStageFetchByID_Result> dqc_spGMOEMStageFetchByID(Nullable<int> dQCID)
        {
            ObjectParameter dQCIDParameter;
    
            if (dQCID.HasValue)
            {
                dQCIDParameter = new ObjectParameter("DQCID", dQCID);
            }
            else
            {
                // A null dQCID is sent as NULL of type int, not skipped.
                dQCIDParameter = new ObjectParameter("DQCID", typeof(int));
            }
    
            // Returns dqc_spGMOEMStageFetchByID_Result rows; an ID with no matching row yields an
            // empty sequence rather than null.
            return this.ExecuteFunction<dqc_spGMOEMStageFetchByID_Result>("dqc_spGMOEMStageFetchByID", dQCIDParameter);
        }
    
        /// <summary>
        /// Inserts one GMOEM-stage record through dqc_spGMOEMStageInsert. Its 24 arguments are
        /// mapped one parameter each, with null arguments sent as NULL. The first twelve mirror the
        /// rail insert except that WorkDate takes the place of EventSourceID. The rest are
        /// GMOEM-specific text fields, all sent unvalidated. The result is a sequence of nullable
        /// decimals, like the rail insert.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spGMOEMStageInsert(Nullable<int> stageID, Nullable<System.DateTime> workDate, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, string sCAC, string bayLocation, string dealerCode, string sPLC, string agencySCAC, string surveyType, string railCar, string unitPosition, string area, string type, string severity)
        {
            ObjectParameter stageIDParameter;
    
            if (stageID.HasValue)
            {
                stageIDParameter = new ObjectParameter("StageID", stageID);
            }
            else
            {
                stageIDParameter = new ObjectParameter("StageID", typeof(int));
            }
    
            ObjectParameter workDateParameter;
    
            // WorkDate takes the second position here, where the rail insert has EventSourceID.
            if (workDate.HasValue)
            {
                workDateParameter = new ObjectParameter("WorkDate", workDate);
            }
            else
            {
                // A null workDate is sent as a NULL of type DateTime.
                workDateParameter = new ObjectParameter("WorkDate", typeof(System.DateTime));
            }
    
            ObjectParameter authorizationRequestIDParameter;
    
            if (authorizationRequestID.HasValue)
            {
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", authorizationRequestID);
            }
            else
            {
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", typeof(int));
            }
    
            ObjectParameter correctedStageIDParameter;
    
            if (correctedStageID.HasValue)
            {
                correctedStageIDParameter = new ObjectParameter("CorrectedStageID", correctedStageID);
            }
            else
            {
                correctedStageIDParameter = new ObjectParameter("CorrectedStageID", typeof(int));
            }
    
            ObjectParameter dQCEventIDParameter;
    
            if (dQCEventID.HasValue)
            {
                dQCEventIDParameter = new ObjectParameter("DQCEventID", dQCEventID);
            }
            else
            {
                dQCEventIDParameter = new ObjectParameter("DQCEventID", typeof(int));
            }
    
            ObjectParameter dQCExplanationParameter;
    
            // A blank explanation and a missing one are kept apart: "" goes through as an empty
            // string and null as NULL.
            if (dQCExplanation != null)
            {
                dQCExplanationParameter = new ObjectParameter("DQCExplanation", dQCExplanation);
            }
            else
            {
                dQCExplanationParameter = new ObjectParameter("DQCExplanation", typeof(string));
            }
    
            ObjectParameter parentIDParameter;
    
            if (parentID.HasValue)
            {
                parentIDParameter = new ObjectParameter("ParentID", parentID);
            }
            else
            {
                parentIDParameter = new ObjectParameter("ParentID", typeof(int));
            }
    
            ObjectParameter authorizationIDParameter;
    
            if (authorizationID.HasValue)
            {
                authorizationIDParameter = new ObjectParameter("AuthorizationID", authorizationID);
            }
            else
            {
                authorizationIDParameter = new ObjectParameter("AuthorizationID", typeof(int));
            }
    
            ObjectParameter markForDeleteParameter;
    
            // MarkForDelete keeps its three states, true, false and NULL, as in the rail methods.
            if (markForDelete.HasValue)
            {
                markForDeleteParameter = new ObjectParameter("MarkForDelete", markForDelete);
            }
            else
            {
                markForDeleteParameter = new ObjectParameter("MarkForDelete", typeof(bool));
            }
    
            ObjectParameter isModifiedParameter;
    
            if (isModified.HasValue)
            {
                isModifiedParameter = new ObjectParameter("IsModified", isModified);
            }
            else
            {
                isModifiedParameter = new ObjectParameter("IsModified", typeof(bool));
            }
    
            ObjectParameter reasonCategoryIDParameter;
    
            if (reasonCategoryID.HasValue)
            {
                reasonCategoryIDParameter = new ObjectParameter("ReasonCategoryID", reasonCategoryID);
            }
            else
            {
                reasonCategoryIDParameter = new ObjectParameter("ReasonCategoryID", typeof(int));
            }
    
            ObjectParameter dQCReprocessCountParameter;
    
            // 0 reprocesses is sent as 0. Only null becomes NULL.
            if (dQCReprocessCount.HasValue)
            {
                dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", dQCReprocessCount);
            }
            else
            {
                dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", typeof(int));
            }
    
            ObjectParameter vINParameter;
    
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            ObjectParameter sCACParameter;
    
            // SCAC is passed as "SCAC". AgencySCAC further down is a separate parameter, so
            // setting one does not fill in the other.
            if (sCAC != null)
            {
                sCACParameter = new ObjectParameter("SCAC", sCAC);
            }
            else
            {
                sCACParameter = new ObjectParameter("SCAC", typeof(string));
            }
    
            ObjectParameter bayLocationParameter;
    
            if (bayLocation != null)
            {
                bayLocationParameter = new ObjectParameter("BayLocation", bayLocation);
            }
            else
            {
                bayLocationParameter = new ObjectParameter("BayLocation", typeof(string));
            }
    
            ObjectParameter dealerCodeParameter;
    
            if (dealerCode != null)
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", dealerCode);
            }
            else
            {
                dealerCodeParameter = new ObjectParameter("DealerCode", typeof(string));
            }
    
            ObjectParameter sPLCParameter;
    
            // SPLC is forwarded as an uninterpreted string, so formatting or padding is left to
            // the caller.
            if (sPLC != null)
            {
                sPLCParameter = new ObjectParameter("SPLC", sPLC);
            }
            else
            {
                sPLCParameter = new ObjectParameter("SPLC", typeof(string));
            }
    
            ObjectParameter agencySCACParameter;
    
            if (agencySCAC != null)
            {
                agencySCACParameter = new ObjectParameter("AgencySCAC", agencySCAC);
            }
            else
            {
                agencySCACParameter = new ObjectParameter("AgencySCAC", typeof(string));
            }
    
            ObjectParameter surveyTypeParameter;
    
            if (surveyType != null)
            {
                surveyTypeParameter = new ObjectParameter("SurveyType", surveyType);
            }
            else
            {
                surveyTypeParameter = new ObjectParameter("SurveyType", typeof(string));
            }
    
            ObjectParameter railCarParameter;
    
            // RailCar is forwarded as given, with no normalisation here.
            if (railCar != null)
            {
                railCarParameter = new ObjectParameter("RailCar", railCar);
            }
            else
            {
                railCarParameter = new ObjectParameter("RailCar", typeof(string));
            }
    
            ObjectParameter unitPositionParameter;
    
            if (unitPosition != null)
            {
                unitPositionParameter = new ObjectParameter("UnitPosition", unitPosition);
            }
            else
            {
                unitPositionParameter = new ObjectParameter("UnitPosition", typeof(string));
            }
    
            ObjectParameter areaParameter;
    
            if (area != null)
            {
                areaParameter = new ObjectParameter("Area", area);
            }
            else
            {
                areaParameter = new ObjectParameter("Area", typeof(string));
            }
    
            ObjectParameter typeParameter;
    
            // The argument named type is an ordinary identifier, since only typeof is a keyword.
            // The parameter sent is "Type".
            if (type != null)
            {
                typeParameter = new ObjectParameter("Type", type);
            }
            else
            {
                typeParameter = new ObjectParameter("Type", typeof(string));
            }
    
            ObjectParameter severityParameter;
    
            // Severity is the last field. Like the other strings it is sent as NULL only when it
            // is null, and empty text is sent as given.
            if (severity != null)
            {
                severityParameter = new ObjectParameter("Severity", severity);
            }
            else
            {
                severityParameter = new ObjectParameter("Severity", typeof(string));
            }
    
            // The parameters are listed in the argument order, and the
            // ObjectResult<Nullable<decimal>> holds the function's single-column output. A caller
            // reading one value takes the first element and must handle null or an empty sequence.
            return this.ExecuteFunction<Nullable<decimal>>("dqc_spGMOEMStageInsert", stageIDParameter, workDateParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vINParameter, sCACParameter, bayLocationParameter, dealerCodeParameter, sPLCParameter, agencySCACParameter, surveyTypeParameter, railCarParameter, unitPositionParameter, areaParameter, typeParameter, severityParameter);
        }
    }
}

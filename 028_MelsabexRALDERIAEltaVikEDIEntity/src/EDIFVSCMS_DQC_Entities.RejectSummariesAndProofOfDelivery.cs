/*
 * Wraps database stored procedures as typed methods on the EDIFVSCMS_DQC_Entities context,
 * covering reject stages, reject summaries and vehicle proof-of-delivery stage rows. Each method
 * turns its arguments into ObjectParameter objects and passes them, with a function-import name,
 * to the inherited ExecuteFunction. A null argument becomes a parameter that carries only a CLR
 * type, so the procedure gets a database NULL instead of a value. No method keeps state between
 * calls. Each result is an ObjectResult that reads rows when it is enumerated; under Entity
 * Framework it can be enumerated only once.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{

using System;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    using Melsabex.RALDERIA.EltaVik.EDI.Entity;

    public  partial class EDIFVSCMS_DQC_Entities : BaseContext
    {


        /// <summary>
        /// Sends a DQC id and a count to the possessor reject-stage procedure and returns its
        /// scalar result set as nullable ints. What the returned numbers mean is set by the
        /// procedure, not by this code. Either argument may be null. For example, dqcID = 42 and
        /// count = null send 42 as "dqcID" and NULL as "Count".
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spPossessorRejectStageUpdateReprocessedCount(Nullable<int> dqcID, Nullable<int> count)
        {

            // Left unassigned here; the if/else below assigns it on both paths, which satisfies C#
            // definite assignment before the call at the end.
            ObjectParameter dqcIDParameter;


            // A nullable with a value is passed as that value. Without one, the type-only
            // constructor makes a parameter whose Value is null, and it is sent as NULL. The int
            // type still tells the provider what parameter type to declare, so the procedure
            // signature still matches.
            if (dqcID.HasValue)
            {

                dqcIDParameter = new ObjectParameter("dqcID", dqcID);
            }
            else
            {

                // Passing the null nullable itself is avoided because the typed constructor needs
                // no value to infer the type from. This null-to-typed-parameter pattern repeats
                // for every argument in the file.
                dqcIDParameter = new ObjectParameter("dqcID", typeof(int));
            }

            ObjectParameter countParameter;


            if (count.HasValue)
            {

                // The parameter name must match the function-import parameter name exactly as the
                // model spells it. Here that is "Count" with a capital C, next to the lowercase
                // "dqcID" above.
                countParameter = new ObjectParameter("Count", count);
            }
            else
            {

                countParameter = new ObjectParameter("Count", typeof(int));
            }

            // Nothing is read from the database until the caller enumerates the returned
            // ObjectResult. A caller that only needs the update to run must still enumerate it, or
            // must rely on how the base class runs the call.
            return base.ExecuteFunction<Nullable<int>>("dqc_spPossessorRejectStageUpdateReprocessedCount", dqcIDParameter, countParameter);

        }


        /// <summary>
        /// Fetches possessor reject-stage rows for one manufacturer code. Rows are shaped as
        /// dqc_spPossessorRejectStageFetchByManufacturerCode_Result, so that type's properties must
        /// line up with the columns the procedure returns.
        /// </summary>
        public ObjectResult<dqc_spPossessorRejectStageFetchByManufacturerCode_Result> dqc_spPossessorRejectStageFetchByManufacturerCode(string manufacturerCode)
        {

            ObjectParameter manufacturerCodeParameter;


            // Strings are tested against null only. An empty string is not null, so it is sent as
            // an empty string, not as NULL, and the procedure may filter differently for the two.
            if (manufacturerCode != null)
            {

                manufacturerCodeParameter = new ObjectParameter("ManufacturerCode", manufacturerCode);
            }
            else
            {

                // typeof(string) gives the NULL parameter a string type, matching the non-null
                // branch above.
                manufacturerCodeParameter = new ObjectParameter("ManufacturerCode", typeof(string));
            }

            // The first argument is the function-import name, not a column or table name. Renaming
            // the import in the model without changing this string breaks the call when it runs,
            // not when it compiles.
            return base.ExecuteFunction<dqc_spPossessorRejectStageFetchByManufacturerCode_Result>("dqc_spPossessorRejectStageFetchByManufacturerCode", manufacturerCodeParameter);

        }


        /// <summary>
        /// Calls the possessor reject summary procedure with no parameters, so every call runs the
        /// same query. Rows come back as dqc_spPossessorRejectSummary_Result.
        /// </summary>
        public ObjectResult<dqc_spPossessorRejectSummary_Result> dqc_spPossessorRejectSummary()
        {

            return base.ExecuteFunction<dqc_spPossessorRejectSummary_Result>("dqc_spPossessorRejectSummary");

        }


        /// <summary>
        /// Fetches an OEM stage row set by one DQC id. This import spells the parameter "DQCID", in
        /// capitals, unlike the other id parameters in this file.
        /// </summary>
        public ObjectResult<dqc_spTalvedexOEMStageFetchByID_Result> dqc_spTalvedexOEMStageFetchByID(Nullable<int> dQCID)
        {

            ObjectParameter dQCIDParameter;


            if (dQCID.HasValue)
            {

                dQCIDParameter = new ObjectParameter("DQCID", dQCID);
            }
            else
            {

                dQCIDParameter = new ObjectParameter("DQCID", typeof(int));
            }

            // A null dQCID still runs the procedure, with DQCID NULL. Whether that returns no rows
            // or some rows depends on the procedure.
            return base.ExecuteFunction<dqc_spTalvedexOEMStageFetchByID_Result>("dqc_spTalvedexOEMStageFetchByID", dQCIDParameter);

        }


        /// <summary>
        /// Same no-parameter shape as dqc_spPossessorRejectSummary, but it calls the PDT summary
        /// procedure and returns dqc_spPDTRejectSummary_Result rows.
        /// </summary>
        public ObjectResult<dqc_spPDTRejectSummary_Result> dqc_spPDTRejectSummary()
        {

            return base.ExecuteFunction<dqc_spPDTRejectSummary_Result>("dqc_spPDTRejectSummary");

        }


        /// <summary>
        /// Works the same way as dqc_spPossessorRejectStageUpdateReprocessedCount, with the same
        /// "dqcID" and "Count" parameter names, but targets the PDT reject-stage procedure. A
        /// change to one of the two methods usually needs the matching change in the other.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spPDTRejectStageUpdateReprocessedCount(Nullable<int> dqcID, Nullable<int> count)
        {

            ObjectParameter dqcIDParameter;


            if (dqcID.HasValue)
            {

                dqcIDParameter = new ObjectParameter("dqcID", dqcID);
            }
            else
            {

                dqcIDParameter = new ObjectParameter("dqcID", typeof(int));
            }

            ObjectParameter countParameter;


            if (count.HasValue)
            {

                countParameter = new ObjectParameter("Count", count);
            }
            else
            {

                countParameter = new ObjectParameter("Count", typeof(int));
            }

            // The result is again a sequence of nullable ints. Callers that expect a single value,
            // for example through FirstOrDefault, get null both when no row comes back and when
            // the returned column is NULL.
            return base.ExecuteFunction<Nullable<int>>("dqc_spPDTRejectStageUpdateReprocessedCount", dqcIDParameter, countParameter);

        }


        /// <summary>
        /// Fetches proof-of-delivery stage rows by authorization request id. Unlike the other
        /// imports, its import name starts with an upper-case "DQC_", and the string passed below
        /// must keep that exact spelling.
        /// </summary>
        public ObjectResult<DQC_spVehicleProofOfDeliveryStageFetchByAuthorizationRequestID_Result> DQC_spVehicleProofOfDeliveryStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {

            ObjectParameter authorizationRequestIDParameter;


            if (authorizationRequestID.HasValue)
            {

                // The parameter name "AuthorizationRequestID" is also used by the insert and
                // update methods below, so it names the same column in each.
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", authorizationRequestID);
            }
            else
            {

                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", typeof(int));
            }

            // Returns DQC_spVehicleProofOfDeliveryStageFetchByAuthorizationRequestID_Result rows.
            // The result type name also keeps the upper-case prefix.
            return base.ExecuteFunction<DQC_spVehicleProofOfDeliveryStageFetchByAuthorizationRequestID_Result>("DQC_spVehicleProofOfDeliveryStageFetchByAuthorizationRequestID", authorizationRequestIDParameter);
        }


        /// <summary>
        /// Fetches proof-of-delivery stage rows by DQC id. This import spells the parameter
        /// "DqcID", a third spelling next to "dqcID" and "DQCID" above, so copying code between
        /// methods needs care.
        /// </summary>
        public ObjectResult<dqc_spVehicleProofOfDeliveryStageFetchByID_Result> dqc_spVehicleProofOfDeliveryStageFetchByID(Nullable<int> dqcID)
        {

            ObjectParameter dqcIDParameter;


            if (dqcID.HasValue)
            {

                dqcIDParameter = new ObjectParameter("DqcID", dqcID);
            }
            else
            {

                dqcIDParameter = new ObjectParameter("DqcID", typeof(int));
            }

            return base.ExecuteFunction<dqc_spVehicleProofOfDeliveryStageFetchByID_Result>("dqc_spVehicleProofOfDeliveryStageFetchByID", dqcIDParameter);

        }


        /// <summary>
        /// Fetches proof-of-delivery stage rows for one location id. A null locationID is sent as
        /// NULL, not left out of the call.
        /// </summary>
        public ObjectResult<dqc_spVehicleProofOfDeliveryStageFetchByLocationID_Result> dqc_spVehicleProofOfDeliveryStageFetchByLocationID(Nullable<int> locationID)
        {

            ObjectParameter locationIDParameter;


            if (locationID.HasValue)
            {

                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {

                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }

            return base.ExecuteFunction<dqc_spVehicleProofOfDeliveryStageFetchByLocationID_Result>("dqc_spVehicleProofOfDeliveryStageFetchByLocationID", locationIDParameter);

        }


        public ObjectResult<Nullable<int>> dqc_spVehicleProofOfDeliveryStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, Nullable<int> carrierID, Nullable<int> originLocationID, Nullable<int> destinationLocationID, string recipientName, byte[] signature, string email)
        {

            ObjectParameter stageIDParameter;


            if (stageID.HasValue)
            {

                // The 27 parameters below are built in the same order as the method's arguments.
                // dqc_spVehicleProofOfDeliveryStageUpdate repeats them after its own DqcID, so a
                // new column has to be added in both methods.
                stageIDParameter = new ObjectParameter("StageID", stageID);
            }
            else
            {

                stageIDParameter = new ObjectParameter("StageID", typeof(int));
            }

            ObjectParameter casperSourceIDParameter;


            if (casperSourceID.HasValue)
            {

                casperSourceIDParameter = new ObjectParameter("CasperSourceID", casperSourceID);
            }
            else
            {

                casperSourceIDParameter = new ObjectParameter("CasperSourceID", typeof(int));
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

            ObjectParameter locationIDParameter;


            if (locationID.HasValue)
            {

                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {

                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }

            ObjectParameter workDateParameter;


            if (workDate.HasValue)
            {

                workDateParameter = new ObjectParameter("WorkDate", workDate);
            }
            else
            {

                // Nullable DateTime arguments use typeof(global::System.DateTime) for the NULL
                // case. The global:: prefix makes the name resolve to the system type even if a
                // DateTime type exists in this namespace.
                workDateParameter = new ObjectParameter("WorkDate", typeof(global::System.DateTime));
            }

            ObjectParameter shiftParameter;


            if (shift.HasValue)
            {

                shiftParameter = new ObjectParameter("Shift", shift);
            }
            else
            {

                shiftParameter = new ObjectParameter("Shift", typeof(int));
            }

            ObjectParameter operatorParameter;


            // The escaped @operator is an ordinary string argument; the @ is not part of the value
            // or of the "Operator" parameter name.
            if (@operator != null)
            {

                operatorParameter = new ObjectParameter("Operator", @operator);
            }
            else
            {

                operatorParameter = new ObjectParameter("Operator", typeof(string));
            }

            ObjectParameter eventDateParameter;


            if (eventDate.HasValue)
            {

                eventDateParameter = new ObjectParameter("EventDate", eventDate);
            }
            else
            {

                eventDateParameter = new ObjectParameter("EventDate", typeof(global::System.DateTime));
            }

            ObjectParameter tZOffsetParameter;


            if (tZOffset.HasValue)
            {

                tZOffsetParameter = new ObjectParameter("TZOffset", tZOffset);
            }
            else
            {

                // The offset is a decimal, so a null offset gets a decimal-typed NULL and not an
                // int one. This keeps the parameter type stable whether or not a value is given.
                tZOffsetParameter = new ObjectParameter("TZOffset", typeof(decimal));
            }

            ObjectParameter eventTypeIDParameter;


            if (eventTypeID.HasValue)
            {

                eventTypeIDParameter = new ObjectParameter("EventTypeID", eventTypeID);
            }
            else
            {

                eventTypeIDParameter = new ObjectParameter("EventTypeID", typeof(int));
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


            if (markForDelete.HasValue)
            {

                markForDeleteParameter = new ObjectParameter("MarkForDelete", markForDelete);
            }
            else
            {

                // Nullable bools follow the same pattern. False is a value and is sent as false,
                // and only a missing value becomes NULL.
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


            if (dQCReprocessCount.HasValue)
            {

                // The reprocess count is set directly here, while the reject-stage methods above
                // set their counts through separate procedures.
                dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", dQCReprocessCount);
            }
            else
            {

                dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", typeof(int));
            }

            ObjectParameter vINParameter;


            // The VIN is passed through as given, with no trimming, case change or length check in
            // this method.
            if (vIN != null)
            {

                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {

                vINParameter = new ObjectParameter("VIN", typeof(string));
            }

            ObjectParameter carrierIDParameter;


            if (carrierID.HasValue)
            {

                carrierIDParameter = new ObjectParameter("CarrierID", carrierID);
            }
            else
            {

                carrierIDParameter = new ObjectParameter("CarrierID", typeof(int));
            }

            ObjectParameter originLocationIDParameter;


            if (originLocationID.HasValue)
            {

                originLocationIDParameter = new ObjectParameter("OriginLocationID", originLocationID);
            }
            else
            {

                originLocationIDParameter = new ObjectParameter("OriginLocationID", typeof(int));
            }

            ObjectParameter destinationLocationIDParameter;


            if (destinationLocationID.HasValue)
            {

                destinationLocationIDParameter = new ObjectParameter("DestinationLocationID", destinationLocationID);
            }
            else
            {

                destinationLocationIDParameter = new ObjectParameter("DestinationLocationID", typeof(int));
            }

            ObjectParameter recipientNameParameter;


            if (recipientName != null)
            {

                recipientNameParameter = new ObjectParameter("RecipientName", recipientName);
            }
            else
            {

                recipientNameParameter = new ObjectParameter("RecipientName", typeof(string));
            }

            ObjectParameter signatureParameter;


            // The signature is a byte array, so its null check is a reference test like the
            // strings' checks. An empty array is not null and is sent as zero bytes, not as NULL.
            if (signature != null)
            {

                signatureParameter = new ObjectParameter("Signature", signature);
            }
            else
            {

                // typeof(byte[]) types the NULL as binary, so the provider does not fall back to a
                // default type for a null value.
                signatureParameter = new ObjectParameter("Signature", typeof(byte[]));
            }

            ObjectParameter emailParameter;


            if (email != null)
            {

                emailParameter = new ObjectParameter("Email", email);
            }
            else
            {

                // This is the last argument built before the call. The email string, like the
                // other strings, gets no format check here.
                emailParameter = new ObjectParameter("Email", typeof(string));
            }

            // All 27 parameters go to one procedure call, so the database receives the whole row
            // at once. As with the other methods, nothing runs until the returned ObjectResult is
            // enumerated.
            return base.ExecuteFunction<Nullable<int>>("dqc_spVehicleProofOfDeliveryStageInsert", stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vINParameter, carrierIDParameter, originLocationIDParameter, destinationLocationIDParameter, recipientNameParameter, signatureParameter, emailParameter);

        }


        /// <summary>
        /// Updates a proof-of-delivery stage row. It takes the DQC id of the target row and then
        /// the same 27 values as the insert, in the same order. Each null argument is sent as a
        /// typed NULL, so the procedure decides whether NULL means "clear this column" or "leave it
        /// unchanged". The result is a sequence of nullable ints whose meaning the procedure sets.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spVehicleProofOfDeliveryStageUpdate(Nullable<int> dqcID, Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, Nullable<int> carrierID, Nullable<int> originLocationID, Nullable<int> destinationLocationID, string recipientName, byte[] signature, string email)
        {

            ObjectParameter dqcIDParameter;


            if (dqcID.HasValue)
            {

                // "DqcID" here matches the spelling used by
                // dqc_spVehicleProofOfDeliveryStageFetchByID, not the lowercase "dqcID" used by
                // the reject-stage update methods.
                dqcIDParameter = new ObjectParameter("DqcID", dqcID);
            }
            else
            {

                // A null dqcID still calls the procedure with DqcID NULL. Which rows, if any, that
                // changes is up to the procedure.
                dqcIDParameter = new ObjectParameter("DqcID", typeof(int));
            }

            ObjectParameter stageIDParameter;


            if (stageID.HasValue)
            {

                // From here on, each parameter is built exactly as in the insert method, down to
                // the same names and CLR types.
                stageIDParameter = new ObjectParameter("StageID", stageID);
            }
            else
            {

                stageIDParameter = new ObjectParameter("StageID", typeof(int));
            }

            ObjectParameter casperSourceIDParameter;


            if (casperSourceID.HasValue)
            {

                casperSourceIDParameter = new ObjectParameter("CasperSourceID", casperSourceID);
            }
            else
            {

                casperSourceIDParameter = new ObjectParameter("CasperSourceID", typeof(int));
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

            ObjectParameter locationIDParameter;


            if (locationID.HasValue)
            {

                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {

                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }

            ObjectParameter workDateParameter;


            if (workDate.HasValue)
            {

                workDateParameter = new ObjectParameter("WorkDate", workDate);
            }
            else
            {

                workDateParameter = new ObjectParameter("WorkDate", typeof(global::System.DateTime));
            }

            ObjectParameter shiftParameter;


            if (shift.HasValue)
            {

                shiftParameter = new ObjectParameter("Shift", shift);
            }
            else
            {

                shiftParameter = new ObjectParameter("Shift", typeof(int));
            }

            ObjectParameter operatorParameter;


            // Same keyword escape as in the insert: the argument is @operator and the database
            // parameter is "Operator".
            if (@operator != null)
            {

                operatorParameter = new ObjectParameter("Operator", @operator);
            }
            else
            {

                operatorParameter = new ObjectParameter("Operator", typeof(string));
            }

            ObjectParameter eventDateParameter;


            if (eventDate.HasValue)
            {

                eventDateParameter = new ObjectParameter("EventDate", eventDate);
            }
            else
            {

                eventDateParameter = new ObjectParameter("EventDate", typeof(global::System.DateTime));
            }

            ObjectParameter tZOffsetParameter;


            if (tZOffset.HasValue)
            {

                tZOffsetParameter = new ObjectParameter("TZOffset", tZOffset);
            }
            else
            {

                // Decimal-typed NULL, as in the insert, so the same offset column is typed the
                // same way in both procedures.
                tZOffsetParameter = new ObjectParameter("TZOffset", typeof(decimal));
            }

            ObjectParameter eventTypeIDParameter;


            if (eventTypeID.HasValue)
            {

                eventTypeIDParameter = new ObjectParameter("EventTypeID", eventTypeID);
            }
            else
            {

                eventTypeIDParameter = new ObjectParameter("EventTypeID", typeof(int));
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


            if (markForDelete.HasValue)
            {

                // A given false is sent as false, and only a missing value is sent as NULL, so a
                // caller cannot clear this flag by passing false.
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


            if (dQCReprocessCount.HasValue)
            {

                // Passing a value here writes the reprocess count through this update, besides the
                // separate reject-stage count procedures.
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

            ObjectParameter carrierIDParameter;


            if (carrierID.HasValue)
            {

                carrierIDParameter = new ObjectParameter("CarrierID", carrierID);
            }
            else
            {

                carrierIDParameter = new ObjectParameter("CarrierID", typeof(int));
            }

            ObjectParameter originLocationIDParameter;


            if (originLocationID.HasValue)
            {

                originLocationIDParameter = new ObjectParameter("OriginLocationID", originLocationID);
            }
            else
            {

                originLocationIDParameter = new ObjectParameter("OriginLocationID", typeof(int));
            }

            ObjectParameter destinationLocationIDParameter;


            if (destinationLocationID.HasValue)
            {

                destinationLocationIDParameter = new ObjectParameter("DestinationLocationID", destinationLocationID);
            }
            else
            {

                destinationLocationIDParameter = new ObjectParameter("DestinationLocationID", typeof(int));
            }

            ObjectParameter recipientNameParameter;


            if (recipientName != null)
            {

                recipientNameParameter = new ObjectParameter("RecipientName", recipientName);
            }
            else
            {

                recipientNameParameter = new ObjectParameter("RecipientName", typeof(string));
            }

            ObjectParameter signatureParameter;


            if (signature != null)
            {

                // A non-null signature replaces whatever the procedure stores with these bytes. A
                // null one sends a binary-typed NULL.
                signatureParameter = new ObjectParameter("Signature", signature);
            }
            else
            {

                signatureParameter = new ObjectParameter("Signature", typeof(byte[]));
            }

            ObjectParameter emailParameter;


            if (email != null)
            {

                emailParameter = new ObjectParameter("Email", email);
            }
            else
            {

                emailParameter = new ObjectParameter("Email", typeof(string));
            }

            // DqcID goes first in the call, followed by the same 27 parameters as the insert. The
            // result stays unread until the caller enumerates the ObjectResult.
            return base.ExecuteFunction<Nullable<int>>("dqc_spVehicleProofOfDeliveryStageUpdate", dqcIDParameter, stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, vINParameter, carrierIDParameter, originLocationIDParameter, destinationLocationIDParameter, recipientNameParameter, signatureParameter, emailParameter);

        }


        /// <summary>
        /// Fetches proof-of-delivery stage rows by authorization id, unlike
        /// DQC_spVehicleProofOfDeliveryStageFetchByAuthorizationRequestID, which filters on the
        /// authorization request id. Both ids are separate arguments of the insert and update
        /// methods.
        /// </summary>
        public ObjectResult<dqc_spVehicleProofOfDeliveryStageFetchByAuthorizationID_Result> dqc_spVehicleProofOfDeliveryStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {

            ObjectParameter authorizationIDParameter;


            if (authorizationID.HasValue)
            {

                authorizationIDParameter = new ObjectParameter("AuthorizationID", authorizationID);
            }
            else
            {

                authorizationIDParameter = new ObjectParameter("AuthorizationID", typeof(int));
            }

            // Returns dqc_spVehicleProofOfDeliveryStageFetchByAuthorizationID_Result rows. A null
            // authorizationID is sent as NULL, and the rows that matches are set by the procedure.
            return base.ExecuteFunction<dqc_spVehicleProofOfDeliveryStageFetchByAuthorizationID_Result>("dqc_spVehicleProofOfDeliveryStageFetchByAuthorizationID", authorizationIDParameter);
        }

    }

}

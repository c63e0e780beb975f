/*
 * Exposes database stored procedures, mapped as function imports of the entity model, as typed C#
 * methods on an object context that has lazy loading turned on. Each wrapper turns its arguments
 * into named ObjectParameter objects, one per argument, and passes them with the import's name to
 * ExecuteFunction, which returns the procedure's rows as an ObjectResult. Rows come back as a
 * matching result type or as nullable scalars. A missing argument still produces a parameter,
 * built from its CLR type alone, so a wrapper sends the same named set whether or not values are
 * given. The three constructors differ only in how the connection is supplied; the wrappers share
 * no state beyond the context itself.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    using System;
    using System.ComponentModel;
    using System.Data.EntityClient;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    using Melsabex.RALDERIA.EltaVik.EDI.Entity;
    
    public partial class EDIFVSCMS_DQC_Entities : BaseContext
    {
        /// <summary>
        /// Same text that the parameterless constructor passes literally as its first base
        /// argument.
        /// </summary>
        public const string ConnectionString = "EDIFVSCMS_DQC_Entities";
        /// <summary>
        /// Matches the second argument that each constructor hands to the base context, alongside
        /// whichever connection source that constructor uses.
        /// </summary>
        public const string ContainerName = "EDIFVSCMS_DQC_Entities";

        /// <summary>
        /// Parameterless form: the connection is identified by the fixed name shared with
        /// ConnectionString, and the caller supplies nothing.
        /// </summary>
        public EDIFVSCMS_DQC_Entities()
            : base("EDIFVSCMS_DQC_Entities", "EDIFVSCMS_DQC_Entities")
        {
            // With lazy loading on, navigation properties of entities tracked by this context are
            // read from the database when first accessed, so the context must still be usable at
            // that moment; all three constructors set it, so they behave alike.
            this.ContextOptions.LazyLoadingEnabled = true;
        }
        
        /// <summary>
        /// Takes a caller-supplied connection string but keeps the fixed container name, so the
        /// same model and function imports can be pointed at another database.
        /// </summary>
        public EDIFVSCMS_DQC_Entities(string connectionString)
            : base(connectionString, "EDIFVSCMS_DQC_Entities")
        {
            // Set here as well as in the other constructors; leaving it out of one would make lazy
            // loading depend on which constructor built the context.
            this.ContextOptions.LazyLoadingEnabled = true;
        }
        
        /// <summary>
        /// Reuses an EntityConnection the caller has already built, for example to share one
        /// connection among several pieces of work; the container name stays fixed.
        /// </summary>
        public EDIFVSCMS_DQC_Entities(EntityConnection connection)
            : base(connection, "EDIFVSCMS_DQC_Entities")
        {
            this.ContextOptions.LazyLoadingEnabled = true;
        }

        /// <summary>
        /// Runs dqc_spCasperImportRejectSummary for one user and maps each row to
        /// dqc_spCasperImportRejectSummary_Result. An ObjectResult can be enumerated only once, so
        /// copy it to a list if it must be read twice.
        /// </summary>
        public ObjectResult<dqc_spCasperImportRejectSummary_Result> dqc_spCasperImportRejectSummary(Nullable<int> userID)
        {
            ObjectParameter userIDParameter;

            // Example: userID = 42 boxes to a plain int, because boxing a Nullable<int> that has a
            // value yields the underlying value, so the parameter is inferred as Int32 with value
            // 42.
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                // ObjectParameter cannot infer a type from a null value, so the type-only
                // constructor is used; the parameter's Value stays null and the database receives
                // a null UserID.
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }


            // The import name must match the model's function import exactly, and each
            // ObjectParameter name must match that import's parameter names; a mismatch surfaces
            // only at run time, at this call.
            return base.ExecuteFunction<dqc_spCasperImportRejectSummary_Result>("dqc_spCasperImportRejectSummary", userIDParameter);
        }

        /// <summary>
        /// Looks up events by name. Only null counts as missing here: an empty string is sent as an
        /// empty value, not as null.
        /// </summary>
        public ObjectResult<dqc_spEventFetchByName_Result> dqc_spEventFetchByName(string eventName)
        {
            ObjectParameter eventNameParameter;

            if (eventName != null)
            {
                eventNameParameter = new ObjectParameter("EventName", eventName);
            }
            else
            {
                // typeof(string) gives the provider a type for the null EventName, since a null
                // reference carries none.
                eventNameParameter = new ObjectParameter("EventName", typeof(string));
            }


            return base.ExecuteFunction<dqc_spEventFetchByName_Result>("dqc_spEventFetchByName", eventNameParameter);
        }

        /// <summary>
        /// Inserts an authorization request and returns the procedure's output as a sequence of
        /// nullable decimals rather than an entity type. Each of the five arguments is handled on
        /// its own, so any subset may be null.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spAuthorizationRequestInsert(string reasonComment, Nullable<int> requestedByID, Nullable<System.DateTime> requestedDate, Nullable<int> fVSEventSourceID, Nullable<int> eventID)
        {
            ObjectParameter reasonCommentParameter;

            // A null reasonComment becomes a string-typed null parameter; an empty comment is
            // passed through as an empty string.
            if (reasonComment != null)
            {
                reasonCommentParameter = new ObjectParameter("ReasonComment", reasonComment);
            }
            else
            {
                reasonCommentParameter = new ObjectParameter("ReasonComment", typeof(string));
            }

            ObjectParameter requestedByIDParameter;

            if (requestedByID.HasValue)
            {
                requestedByIDParameter = new ObjectParameter("RequestedByID", requestedByID);
            }
            else
            {
                requestedByIDParameter = new ObjectParameter("RequestedByID", typeof(int));
            }

            ObjectParameter requestedDateParameter;

            // Example: requestedDate = null with the other four set sends RequestedDate as a
            // DateTime-typed parameter with no value, while the rest carry their values.
            if (requestedDate.HasValue)
            {
                requestedDateParameter = new ObjectParameter("RequestedDate", requestedDate);
            }
            else
            {
                // The type given is System.DateTime, not the nullable type; nullness is expressed
                // by the missing value, not by the declared type.
                requestedDateParameter = new ObjectParameter("RequestedDate", typeof(System.DateTime));
            }

            ObjectParameter fVSEventSourceIDParameter;

            if (fVSEventSourceID.HasValue)
            {
                fVSEventSourceIDParameter = new ObjectParameter("FVSEventSourceID", fVSEventSourceID);
            }
            else
            {
                fVSEventSourceIDParameter = new ObjectParameter("FVSEventSourceID", typeof(int));
            }

            ObjectParameter eventIDParameter;

            if (eventID.HasValue)
            {
                eventIDParameter = new ObjectParameter("EventID", eventID);
            }
            else
            {
                eventIDParameter = new ObjectParameter("EventID", typeof(int));
            }


            // The five parameters go in one call; ObjectParameter names, not the local variable
            // names, are what tie each value to the import's parameters.
            return base.ExecuteFunction<Nullable<decimal>>("dqc_spAuthorizationRequestInsert", reasonCommentParameter, requestedByIDParameter, requestedDateParameter, fVSEventSourceIDParameter, eventIDParameter);
        }

        /// <summary>
        /// Fetches an event by its ID into dqc_spEventFetchByID_Result1. A null iD is still sent,
        /// as an int-typed null ID parameter, rather than being left out.
        /// </summary>
        public ObjectResult<dqc_spEventFetchByID_Result1> dqc_spEventFetchByID(Nullable<int> iD)
        {
            ObjectParameter iDParameter;

            if (iD.HasValue)
            {
                iDParameter = new ObjectParameter("ID", iD);
            }
            else
            {
                iDParameter = new ObjectParameter("ID", typeof(int));
            }


            return base.ExecuteFunction<dqc_spEventFetchByID_Result1>("dqc_spEventFetchByID", iDParameter);
        }

        /// <summary>
        /// No arguments, so no parameters are built; every row the procedure returns is mapped to
        /// dqc_spEventFetchAll_Result.
        /// </summary>
        public ObjectResult<dqc_spEventFetchAll_Result> dqc_spEventFetchAll()
        {
            return base.ExecuteFunction<dqc_spEventFetchAll_Result>("dqc_spEventFetchAll");
        }

        /// <summary>
        /// Parameterless fetch of all reason categories, mapped to
        /// dqc_spReasonCategoryFetchAll_Result.
        /// </summary>
        public ObjectResult<dqc_spReasonCategoryFetchAll_Result> dqc_spReasonCategoryFetchAll()
        {
            return base.ExecuteFunction<dqc_spReasonCategoryFetchAll_Result>("dqc_spReasonCategoryFetchAll");
        }

        /// <summary>
        /// Fetches a reason category by ID; reasonCategoryID = 7 sends ReasonCategoryID = 7, and
        /// null sends an int-typed null.
        /// </summary>
        public ObjectResult<dqc_spReasonCategoryFetchByID_Result> dqc_spReasonCategoryFetchByID(Nullable<int> reasonCategoryID)
        {
            ObjectParameter reasonCategoryIDParameter;

            if (reasonCategoryID.HasValue)
            {
                reasonCategoryIDParameter = new ObjectParameter("ReasonCategoryID", reasonCategoryID);
            }
            else
            {
                reasonCategoryIDParameter = new ObjectParameter("ReasonCategoryID", typeof(int));
            }


            return base.ExecuteFunction<dqc_spReasonCategoryFetchByID_Result>("dqc_spReasonCategoryFetchByID", reasonCategoryIDParameter);
        }

        /// <summary>
        /// Fetches an authorization by its ID; same value-or-typed-null pattern for
        /// AuthorizationID.
        /// </summary>
        public ObjectResult<dqc_spAuthorizationFetchByID_Result> dqc_spAuthorizationFetchByID(Nullable<int> authorizationID)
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


            return base.ExecuteFunction<dqc_spAuthorizationFetchByID_Result>("dqc_spAuthorizationFetchByID", authorizationIDParameter);
        }

        /// <summary>
        /// Inserts an authorization decision and returns nullable decimals. approved is a nullable
        /// bool, so true, false and null are three distinct inputs; null is sent as a bool-typed
        /// parameter with no value.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spAuthorizationInsert(Nullable<int> authorizedByID, Nullable<System.DateTime> authorizedDate, Nullable<int> fVSEventSourceID, Nullable<int> eventID, Nullable<bool> approved, string comment)
        {
            ObjectParameter authorizedByIDParameter;

            if (authorizedByID.HasValue)
            {
                authorizedByIDParameter = new ObjectParameter("AuthorizedByID", authorizedByID);
            }
            else
            {
                authorizedByIDParameter = new ObjectParameter("AuthorizedByID", typeof(int));
            }

            ObjectParameter authorizedDateParameter;

            if (authorizedDate.HasValue)
            {
                authorizedDateParameter = new ObjectParameter("AuthorizedDate", authorizedDate);
            }
            else
            {
                authorizedDateParameter = new ObjectParameter("AuthorizedDate", typeof(System.DateTime));
            }

            ObjectParameter fVSEventSourceIDParameter;

            if (fVSEventSourceID.HasValue)
            {
                fVSEventSourceIDParameter = new ObjectParameter("FVSEventSourceID", fVSEventSourceID);
            }
            else
            {
                fVSEventSourceIDParameter = new ObjectParameter("FVSEventSourceID", typeof(int));
            }

            ObjectParameter eventIDParameter;

            if (eventID.HasValue)
            {
                eventIDParameter = new ObjectParameter("EventID", eventID);
            }
            else
            {
                eventIDParameter = new ObjectParameter("EventID", typeof(int));
            }

            ObjectParameter approvedParameter;

            // Example: approved = false has a value, so Approved = false is sent; only a null
            // approved takes the type-only branch below.
            if (approved.HasValue)
            {
                approvedParameter = new ObjectParameter("Approved", approved);
            }
            else
            {
                approvedParameter = new ObjectParameter("Approved", typeof(bool));
            }

            ObjectParameter commentParameter;

            // Example: comment = null sends a string-typed null Comment; comment = "" sends an
            // empty string.
            if (comment != null)
            {
                commentParameter = new ObjectParameter("Comment", comment);
            }
            else
            {
                commentParameter = new ObjectParameter("Comment", typeof(string));
            }


            // Six parameters in one call, each named to match the dqc_spAuthorizationInsert
            // import's parameters.
            return base.ExecuteFunction<Nullable<decimal>>("dqc_spAuthorizationInsert", authorizedByIDParameter, authorizedDateParameter, fVSEventSourceIDParameter, eventIDParameter, approvedParameter, commentParameter);
        }

        /// <summary>
        /// Fetches one authorization request by its ID into
        /// dqc_spAuthorizationRequestByFetchByID_Result.
        /// </summary>
        public ObjectResult<dqc_spAuthorizationRequestByFetchByID_Result> dqc_spAuthorizationRequestByFetchByID(Nullable<int> authorizationRequestID)
        {
            ObjectParameter authorizationRequestIDParameter;

            if (authorizationRequestID.HasValue)
            {
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", authorizationRequestID);
            }
            else
            {
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", typeof(int));
            }


            return base.ExecuteFunction<dqc_spAuthorizationRequestByFetchByID_Result>("dqc_spAuthorizationRequestByFetchByID", authorizationRequestIDParameter);
        }

        /// <summary>
        /// No prefix on this import name, unlike the dqc_ wrappers; the string must still match the
        /// model's import exactly. No parameters are built.
        /// </summary>
        public ObjectResult<spAuthorizationRequestNotificationNotSentFetch_Result> spAuthorizationRequestNotificationNotSentFetch()
        {
            return base.ExecuteFunction<spAuthorizationRequestNotificationNotSentFetch_Result>("spAuthorizationRequestNotificationNotSentFetch");
        }

        /// <summary>
        /// Same not-sent-notification fetch narrowed by event name; as with the other string
        /// arguments, only null is treated as missing.
        /// </summary>
        public ObjectResult<spAuthorizationRequestNotificationNotSentFetchByEventName_Result> spAuthorizationRequestNotificationNotSentFetchByEventName(string eventName)
        {
            ObjectParameter eventNameParameter;

            if (eventName != null)
            {
                eventNameParameter = new ObjectParameter("EventName", eventName);
            }
            else
            {
                eventNameParameter = new ObjectParameter("EventName", typeof(string));
            }


            return base.ExecuteFunction<spAuthorizationRequestNotificationNotSentFetchByEventName_Result>("spAuthorizationRequestNotificationNotSentFetchByEventName", eventNameParameter);
        }

        /// <summary>
        /// Fetches a papering stage reason summary keyed by RequestAuthID; a null key is sent as an
        /// int-typed null.
        /// </summary>
        public ObjectResult<spPaperingStageReasonSummaryFetchByRequestAuthID_Result> spPaperingStageReasonSummaryFetchByRequestAuthID(Nullable<int> requestAuthID)
        {
            ObjectParameter requestAuthIDParameter;

            if (requestAuthID.HasValue)
            {
                requestAuthIDParameter = new ObjectParameter("RequestAuthID", requestAuthID);
            }
            else
            {
                requestAuthIDParameter = new ObjectParameter("RequestAuthID", typeof(int));
            }


            return base.ExecuteFunction<spPaperingStageReasonSummaryFetchByRequestAuthID_Result>("spPaperingStageReasonSummaryFetchByRequestAuthID", requestAuthIDParameter);
        }

        /// <summary>
        /// Records a notification date for one authorization request. Both arguments may be null
        /// and are still sent as typed nulls; the output is read as nullable decimals like the
        /// insert wrappers.
        /// </summary>
        public ObjectResult<Nullable<decimal>> spAuthorizationRequestUpdateNotificationSentByAuthorizationID(Nullable<int> authorizationRequestID, Nullable<System.DateTime> notificationDate)
        {
            ObjectParameter authorizationRequestIDParameter;

            if (authorizationRequestID.HasValue)
            {
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", authorizationRequestID);
            }
            else
            {
                authorizationRequestIDParameter = new ObjectParameter("AuthorizationRequestID", typeof(int));
            }

            ObjectParameter notificationDateParameter;

            // Example: notificationDate = DateTime.Now boxes to a plain DateTime value; null goes
            // to the DateTime-typed branch below.
            if (notificationDate.HasValue)
            {
                notificationDateParameter = new ObjectParameter("NotificationDate", notificationDate);
            }
            else
            {
                notificationDateParameter = new ObjectParameter("NotificationDate", typeof(System.DateTime));
            }


            return base.ExecuteFunction<Nullable<decimal>>("spAuthorizationRequestUpdateNotificationSentByAuthorizationID", authorizationRequestIDParameter, notificationDateParameter);
        }

        /// <summary>
        /// Fetches the unique location IDs tied to one authorization request, keyed by
        /// AuthRequestID.
        /// </summary>
        public ObjectResult<spCasperPaperingUniqueLocationIDFetchByAuthRequestID_Result> spCasperPaperingUniqueLocationIDFetchByAuthRequestID(Nullable<int> authRequestID)
        {
            ObjectParameter authRequestIDParameter;

            if (authRequestID.HasValue)
            {
                authRequestIDParameter = new ObjectParameter("AuthRequestID", authRequestID);
            }
            else
            {
                authRequestIDParameter = new ObjectParameter("AuthRequestID", typeof(int));
            }


            return base.ExecuteFunction<spCasperPaperingUniqueLocationIDFetchByAuthRequestID_Result>("spCasperPaperingUniqueLocationIDFetchByAuthRequestID", authRequestIDParameter);
        }

        /// <summary>
        /// The argument is dqcID, but the parameter name sent is DqcID; the quoted name must match
        /// the import, and the C# argument name does not matter to the database.
        /// </summary>
        public ObjectResult<dqc_spArrivalInspectionStageFetchByID_Result> dqc_spArrivalInspectionStageFetchByID(Nullable<int> dqcID)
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


            return base.ExecuteFunction<dqc_spArrivalInspectionStageFetchByID_Result>("dqc_spArrivalInspectionStageFetchByID", dqcIDParameter);
        }

        /// <summary>
        /// Inserts one arrival inspection stage from 33 arguments and returns nullable decimals.
        /// Every argument follows the same rule: a value parameter when present, a typed null
        /// otherwise, so all 33 parameters are always built. Strings are checked only against null,
        /// so empty strings go through as values.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spArrivalInspectionStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, Nullable<int> parkZoneID, string vinToken, Nullable<int> statusID, string comments, Nullable<int> carrierID, Nullable<int> areaID, Nullable<int> areaSubID, Nullable<int> typeID, Nullable<int> typeSubID, Nullable<int> severityID, Nullable<int> severitySubID, Nullable<int> claimID, Nullable<int> causeID)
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
                workDateParameter = new ObjectParameter("WorkDate", typeof(System.DateTime));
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

            // @operator escapes the C# keyword; the parameter actually sent is named Operator.
            ObjectParameter operatorParameter;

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
                eventDateParameter = new ObjectParameter("EventDate", typeof(System.DateTime));
            }

            ObjectParameter tZOffsetParameter;

            // tZOffset is passed as the decimal given, for example -5.5, with no rounding or
            // conversion here; null takes the decimal-typed branch.
            if (tZOffset.HasValue)
            {
                tZOffsetParameter = new ObjectParameter("TZOffset", tZOffset);
            }
            else
            {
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

            // markForDelete and isModified below are nullable bools: false is a real value and is
            // sent, and only null becomes a bool-typed null.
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

            // A reprocess count of 0 has a value and is sent as 0, not as null.
            if (dQCReprocessCount.HasValue)
            {
                dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", dQCReprocessCount);
            }
            else
            {
                dQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", typeof(int));
            }

            ObjectParameter parkZoneIDParameter;

            if (parkZoneID.HasValue)
            {
                parkZoneIDParameter = new ObjectParameter("ParkZoneID", parkZoneID);
            }
            else
            {
                parkZoneIDParameter = new ObjectParameter("ParkZoneID", typeof(int));
            }

            ObjectParameter vinTokenParameter;

            // vinToken is forwarded exactly as given; nothing here validates or trims it.
            if (vinToken != null)
            {
                vinTokenParameter = new ObjectParameter("VinToken", vinToken);
            }
            else
            {
                vinTokenParameter = new ObjectParameter("VinToken", typeof(string));
            }

            ObjectParameter statusIDParameter;

            if (statusID.HasValue)
            {
                statusIDParameter = new ObjectParameter("StatusID", statusID);
            }
            else
            {
                statusIDParameter = new ObjectParameter("StatusID", typeof(int));
            }

            ObjectParameter commentsParameter;

            if (comments != null)
            {
                commentsParameter = new ObjectParameter("Comments", comments);
            }
            else
            {
                commentsParameter = new ObjectParameter("Comments", typeof(string));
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

            ObjectParameter areaIDParameter;

            if (areaID.HasValue)
            {
                areaIDParameter = new ObjectParameter("AreaID", areaID);
            }
            else
            {
                areaIDParameter = new ObjectParameter("AreaID", typeof(int));
            }

            ObjectParameter areaSubIDParameter;

            if (areaSubID.HasValue)
            {
                areaSubIDParameter = new ObjectParameter("AreaSubID", areaSubID);
            }
            else
            {
                areaSubIDParameter = new ObjectParameter("AreaSubID", typeof(int));
            }

            ObjectParameter typeIDParameter;

            if (typeID.HasValue)
            {
                typeIDParameter = new ObjectParameter("TypeID", typeID);
            }
            else
            {
                typeIDParameter = new ObjectParameter("TypeID", typeof(int));
            }

            ObjectParameter typeSubIDParameter;

            if (typeSubID.HasValue)
            {
                typeSubIDParameter = new ObjectParameter("TypeSubID", typeSubID);
            }
            else
            {
                typeSubIDParameter = new ObjectParameter("TypeSubID", typeof(int));
            }

            ObjectParameter severityIDParameter;

            if (severityID.HasValue)
            {
                severityIDParameter = new ObjectParameter("SeverityID", severityID);
            }
            else
            {
                severityIDParameter = new ObjectParameter("SeverityID", typeof(int));
            }

            ObjectParameter severitySubIDParameter;

            if (severitySubID.HasValue)
            {
                severitySubIDParameter = new ObjectParameter("SeveritySubID", severitySubID);
            }
            else
            {
                severitySubIDParameter = new ObjectParameter("SeveritySubID", typeof(int));
            }

            ObjectParameter claimIDParameter;

            if (claimID.HasValue)
            {
                claimIDParameter = new ObjectParameter("ClaimID", claimID);
            }
            else
            {
                claimIDParameter = new ObjectParameter("ClaimID", typeof(int));
            }

            ObjectParameter causeIDParameter;

            if (causeID.HasValue)
            {
                causeIDParameter = new ObjectParameter("CauseID", causeID);
            }
            else
            {
                causeIDParameter = new ObjectParameter("CauseID", typeof(int));
            }


            // All 33 parameters go in one call, in signature order. Adding a procedure argument
            // means adding a method argument, a parameter block and an entry here, with the
            // ObjectParameter name matching the import's parameter name.
            return base.ExecuteFunction<Nullable<decimal>>("dqc_spArrivalInspectionStageInsert", stageIDParameter, casperSourceIDParameter, eventSourceIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, authorizationRequestIDParameter, correctedStageIDParameter, dQCEventIDParameter, dQCExplanationParameter, parentIDParameter, authorizationIDParameter, markForDeleteParameter, isModifiedParameter, reasonCategoryIDParameter, dQCReprocessCountParameter, parkZoneIDParameter, vinTokenParameter, statusIDParameter, commentsParameter, carrierIDParameter, areaIDParameter, areaSubIDParameter, typeIDParameter, typeSubIDParameter, severityIDParameter, severitySubIDParameter, claimIDParameter, causeIDParameter);
        }

        /// <summary>
        /// Summarizes pending approvals for a location and an event; either argument may be null
        /// and is then sent as an int-typed null.
        /// </summary>
        public ObjectResult<dqc_spPendingApprovalSummaryByLocationIDEventID_Result> dqc_spPendingApprovalSummaryByLocationIDEventID(Nullable<int> locationID, Nullable<int> eventID)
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

            ObjectParameter eventIDParameter;

            if (eventID.HasValue)
            {
                eventIDParameter = new ObjectParameter("EventID", eventID);
            }
            else
            {
                eventIDParameter = new ObjectParameter("EventID", typeof(int));
            }


            return base.ExecuteFunction<dqc_spPendingApprovalSummaryByLocationIDEventID_Result>("dqc_spPendingApprovalSummaryByLocationIDEventID", locationIDParameter, eventIDParameter);
        }

        /// <summary>
        /// Fetches reason categories filtered by the Enabled flag; enabled = false is sent as
        /// false, and null is sent as a bool-typed null.
        /// </summary>
        public ObjectResult<dqc_spReasonCategoryFetchAllByEnabled_Result> dqc_spReasonCategoryFetchAllByEnabled(Nullable<bool> enabled)
        {
            ObjectParameter enabledParameter;

            if (enabled.HasValue)
            {
                enabledParameter = new ObjectParameter("Enabled", enabled);
            }
            else
            {
                enabledParameter = new ObjectParameter("Enabled", typeof(bool));
            }


            return base.ExecuteFunction<dqc_spReasonCategoryFetchAllByEnabled_Result>("dqc_spReasonCategoryFetchAllByEnabled", enabledParameter);
        }

        /// <summary>
        /// Inserts a reason category and returns nullable decimals. description and userName are
        /// checked only for null, so empty strings reach the procedure unchanged.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dqc_spReasonCategoryInsert(string description, Nullable<bool> enabled, string userName)
        {
            ObjectParameter descriptionParameter;

            if (description != null)
            {
                descriptionParameter = new ObjectParameter("Description", description);
            }
            else
            {
                descriptionParameter = new ObjectParameter("Description", typeof(string));
            }

            ObjectParameter enabledParameter;

            if (enabled.HasValue)
            {
                enabledParameter = new ObjectParameter("Enabled", enabled);
            }
            else
            {
                enabledParameter = new ObjectParameter("Enabled", typeof(bool));
            }

            ObjectParameter userNameParameter;

            if (userName != null)
            {
                userNameParameter = new ObjectParameter("UserName", userName);
            }
            else
            {
                userNameParameter = new ObjectParameter("UserName", typeof(string));
            }


            return base.ExecuteFunction<Nullable<decimal>>("dqc_spReasonCategoryInsert", descriptionParameter, enabledParameter, userNameParameter);
        }

        /// <summary>
        /// Updates a reason category by ID. The result element type here is nullable int, unlike
        /// the insert wrappers' nullable decimal; it must agree with the import's declared return
        /// type for the values to be read.
        /// </summary>
        public ObjectResult<Nullable<int>> dqc_spReasonCategoryUpdateByID(Nullable<int> reasonCategoryID, string description, Nullable<bool> enabled, string userName)
        {
            ObjectParameter reasonCategoryIDParameter;

            // Example: reasonCategoryID = 3 with enabled = null sends ReasonCategoryID = 3 and a
            // bool-typed null Enabled, alongside the two string parameters.
            if (reasonCategoryID.HasValue)
            {
                reasonCategoryIDParameter = new ObjectParameter("ReasonCategoryID", reasonCategoryID);
            }
            else
            {
                reasonCategoryIDParameter = new ObjectParameter("ReasonCategoryID", typeof(int));
            }

            ObjectParameter descriptionParameter;

            if (description != null)
            {
                descriptionParameter = new ObjectParameter("Description", description);
            }
            else
            {
                descriptionParameter = new ObjectParameter("Description", typeof(string));
            }

            ObjectParameter enabledParameter;

            if (enabled.HasValue)
            {
                enabledParameter = new ObjectParameter("Enabled", enabled);
            }
            else
            {
                enabledParameter = new ObjectParameter("Enabled", typeof(bool));
            }

            ObjectParameter userNameParameter;

            if (userName != null)
            {
                userNameParameter = new ObjectParameter("UserName", userName);
            }
            else
            {
                userNameParameter = new ObjectParameter("UserName", typeof(string));
            }


            // Four parameters, named to match the dqc_spReasonCategoryUpdateByID import.
            return base.ExecuteFunction<Nullable<int>>("dqc_spReasonCategoryUpdateByID", reasonCategoryIDParameter, descriptionParameter, enabledParameter, userNameParameter);
        }

        /// <summary>
        /// Arrival inspection counterpart of spCasperPaperingUniqueLocationIDFetchByAuthRequestID:
        /// same AuthRequestID parameter, with its own import and result type.
        /// </summary>
        public ObjectResult<dqc_spCasperArrivalInspectionUniqueLocationIDFetchByAuthRequestID_Result> dqc_spCasperArrivalInspectionUniqueLocationIDFetchByAuthRequestID(Nullable<int> authRequestID)
        {
            ObjectParameter authRequestIDParameter;

            if (authRequestID.HasValue)
            {
                authRequestIDParameter = new ObjectParameter("AuthRequestID", authRequestID);
            }
            else
            {
                authRequestIDParameter = new ObjectParameter("AuthRequestID", typeof(int));
            }


            // The long import name must be copied exactly; the result type is
            // dqc_spCasperArrivalInspectionUniqueLocationIDFetchByAuthRequestID_Result.
            return base.ExecuteFunction<dqc_spCasperArrivalInspectionUniqueLocationIDFetchByAuthRequestID_Result>("dqc_spCasperArrivalInspectionUniqueLocationIDFetchByAuthRequestID", authRequestIDParameter);
        }
    }
}

/*
 * Exposes the logging stored procedures as typed methods over BaseContext, with the same
 * constructors and lazy loading as the other contexts. Each method maps its arguments to named
 * ObjectParameter values, sending a typed null for any null argument, and runs the inherited
 * ExecuteFunction. Some methods look up rows or ids from codes, names and keys. Two methods insert
 * rows and return nullable int results.
 */
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using System.Data.EntityClient;
    using Melsabex.RALDERIA.EltaVik.Entity;
    
    /// <summary>
    /// The container name passed to the base must be the entity container that holds the log
    /// function imports.
    /// </summary>
    public class RALDERIA_log_Entities : BaseContext
    {
        /// <summary>
        /// Holds the same literal the constructors pass, so a rename has to touch both.
        /// </summary>
        public const  string ConnectionString = "RALDERIA_log_Entities";
        public const  string ContainerName = "RALDERIA_log_Entities";
    
        #region Constructors
    
        /// <summary>
        /// The base constructor has already run when lazy loading is enabled, so related objects
        /// load on first access for every instance.
        /// </summary>
        public RALDERIA_log_Entities()
            : base("RALDERIA_log_Entities", "RALDERIA_log_Entities")
        {
            ContextOptions.LazyLoadingEnabled = true;
        }
    
        /// <summary>
        /// Lets the caller pick the connection string while the container stays fixed.
        /// </summary>
        public RALDERIA_log_Entities(string connectionString)
            : base(connectionString, "RALDERIA_log_Entities")
        {
            ContextOptions.LazyLoadingEnabled = true;
        }
    
        /// <summary>
        /// Builds on an existing EntityConnection instead of a string.
        /// </summary>
        public RALDERIA_log_Entities(EntityConnection connection)
            : base(connection, "RALDERIA_log_Entities")
        {
            ContextOptions.LazyLoadingEnabled = true;
        }
    
        #endregion

        #region Function Imports


        /// <summary>
        /// The function name carries the log_ prefix while the result type does not. Both must
        /// match the model exactly as written, or the call fails to resolve.
        /// </summary>
        public ObjectResult<spEntityEventFieldsFetchByEntityEventID_Result> log_spEntityEventFieldsFetchByEntityEventID(Nullable<int> entityEventID)
        {

            ObjectParameter entityEventIDParameter;

            if (entityEventID.HasValue)
            {

                entityEventIDParameter = new ObjectParameter("EntityEventID", entityEventID);

            }

            else
            {

                // A null EntityEventID is still sent, as a typed int null, so the procedure runs
                // either way.
                entityEventIDParameter = new ObjectParameter("EntityEventID", typeof(int));

            }


            return ExecuteFunction<spEntityEventFieldsFetchByEntityEventID_Result>("log_spEntityEventFieldsFetchByEntityEventID", entityEventIDParameter);

        }


        /// <summary>
        /// The eight arguments map one to one to named parameters and are passed to ExecuteFunction
        /// in this order. Each nullable argument falls back to a typed null independently, so a
        /// call with only EntityID set sends seven typed nulls alongside it.
        /// </summary>
        public ObjectResult<Nullable<int>> log_spEntityEventInsert(Nullable<int> entityID, Nullable<int> entityTypeID, Nullable<int> eventID, Nullable<int> eventSourceID, Nullable<int> eventSourceRecordID, Nullable<int> userID, Nullable<System.DateTime> eventDate, string eventSourceDetails)
        {

            ObjectParameter entityIDParameter;

            if (entityID.HasValue)
            {

                entityIDParameter = new ObjectParameter("EntityID", entityID);

            }

            else
            {

                entityIDParameter = new ObjectParameter("EntityID", typeof(int));

            }


            ObjectParameter entityTypeIDParameter;

            if (entityTypeID.HasValue)
            {

                entityTypeIDParameter = new ObjectParameter("EntityTypeID", entityTypeID);

            }

            else
            {

                entityTypeIDParameter = new ObjectParameter("EntityTypeID", typeof(int));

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


            ObjectParameter eventSourceIDParameter;

            if (eventSourceID.HasValue)
            {

                eventSourceIDParameter = new ObjectParameter("EventSourceID", eventSourceID);

            }

            else
            {

                eventSourceIDParameter = new ObjectParameter("EventSourceID", typeof(int));

            }


            ObjectParameter eventSourceRecordIDParameter;

            if (eventSourceRecordID.HasValue)
            {

                eventSourceRecordIDParameter = new ObjectParameter("EventSourceRecordID", eventSourceRecordID);

            }

            else
            {

                eventSourceRecordIDParameter = new ObjectParameter("EventSourceRecordID", typeof(int));

            }


            ObjectParameter userIDParameter;

            if (userID.HasValue)
            {

                userIDParameter = new ObjectParameter("UserID", userID);

            }

            else
            {

                userIDParameter = new ObjectParameter("UserID", typeof(int));

            }


            ObjectParameter eventDateParameter;

            if (eventDate.HasValue)
            {

                eventDateParameter = new ObjectParameter("EventDate", eventDate);

            }

            else
            {

                // A null EventDate is typed as DateTime, which keeps the parameter's date type
                // without a value.
                eventDateParameter = new ObjectParameter("EventDate", typeof(global::System.DateTime));

            }


            ObjectParameter eventSourceDetailsParameter;

            // Only null, not an empty string, becomes a typed string null.
            if (eventSourceDetails != null)
            {

                eventSourceDetailsParameter = new ObjectParameter("EventSourceDetails", eventSourceDetails);

            }

            else
            {

                eventSourceDetailsParameter = new ObjectParameter("EventSourceDetails", typeof(string));

            }


            // The result is a nullable int row sequence that can be read once by enumerating it.
            return ExecuteFunction<Nullable<int>>("log_spEntityEventInsert", entityIDParameter, entityTypeIDParameter, eventIDParameter, eventSourceIDParameter, eventSourceRecordIDParameter, userIDParameter, eventDateParameter, eventSourceDetailsParameter);

        }


        /// <summary>
        /// The string code and the int id are converted separately, so a null code sends a typed
        /// string null while the id keeps its value.
        /// </summary>
        public ObjectResult<spEntityEventsFetchAllByEntityTypeCodeEntityID_Result> log_spEntityEventsFetchAllByEntityTypeCodeEntityID(string entityTypeCode, Nullable<int> entityID)
        {

            ObjectParameter entityTypeCodeParameter;

            if (entityTypeCode != null)
            {

                entityTypeCodeParameter = new ObjectParameter("EntityTypeCode", entityTypeCode);

            }

            else
            {

                entityTypeCodeParameter = new ObjectParameter("EntityTypeCode", typeof(string));

            }


            ObjectParameter entityIDParameter;

            if (entityID.HasValue)
            {

                entityIDParameter = new ObjectParameter("EntityID", entityID);

            }

            else
            {

                entityIDParameter = new ObjectParameter("EntityID", typeof(int));

            }


            return ExecuteFunction<spEntityEventsFetchAllByEntityTypeCodeEntityID_Result>("log_spEntityEventsFetchAllByEntityTypeCodeEntityID", entityTypeCodeParameter, entityIDParameter);

        }


        /// <summary>
        /// EntityEventID is a long here, unlike the int used by the field fetch above, so callers
        /// must pass a long-compatible value.
        /// </summary>
        public ObjectResult<Nullable<int>> log_spEntityFieldChangeInsert(Nullable<int> entityFieldID, Nullable<long> entityEventID, string oldValue, string newValue)
        {

            ObjectParameter entityFieldIDParameter;

            if (entityFieldID.HasValue)
            {

                entityFieldIDParameter = new ObjectParameter("EntityFieldID", entityFieldID);

            }

            else
            {

                entityFieldIDParameter = new ObjectParameter("EntityFieldID", typeof(int));

            }


            ObjectParameter entityEventIDParameter;

            if (entityEventID.HasValue)
            {

                entityEventIDParameter = new ObjectParameter("EntityEventID", entityEventID);

            }

            else
            {

                // The type given here must stay long to match the argument; a null is then sent as
                // a typed long null.
                entityEventIDParameter = new ObjectParameter("EntityEventID", typeof(long));

            }


            ObjectParameter oldValueParameter;

            // OldValue and NewValue fall back to typed string nulls separately. A change from
            // nothing to X sends OldValue as a typed null and NewValue as X.
            if (oldValue != null)
            {

                oldValueParameter = new ObjectParameter("OldValue", oldValue);

            }

            else
            {

                oldValueParameter = new ObjectParameter("OldValue", typeof(string));

            }


            ObjectParameter newValueParameter;

            if (newValue != null)
            {

                newValueParameter = new ObjectParameter("NewValue", newValue);

            }

            else
            {

                newValueParameter = new ObjectParameter("NewValue", typeof(string));

            }


            return ExecuteFunction<Nullable<int>>("log_spEntityFieldChangeInsert", entityFieldIDParameter, entityEventIDParameter, oldValueParameter, newValueParameter);

        }


        /// <summary>
        /// Looks up a field row by name and entity type; either key may be null independently of
        /// the other.
        /// </summary>
        public ObjectResult<spEntityFieldFetchByFieldNameEntityTypeID_Result> log_spEntityFieldFetchByFieldNameEntityTypeID(string fieldName, Nullable<int> entityTypeID)
        {

            ObjectParameter fieldNameParameter;

            if (fieldName != null)
            {

                fieldNameParameter = new ObjectParameter("FieldName", fieldName);

            }

            else
            {

                fieldNameParameter = new ObjectParameter("FieldName", typeof(string));

            }


            ObjectParameter entityTypeIDParameter;

            if (entityTypeID.HasValue)
            {

                entityTypeIDParameter = new ObjectParameter("EntityTypeID", entityTypeID);

            }

            else
            {

                entityTypeIDParameter = new ObjectParameter("EntityTypeID", typeof(int));

            }


            return ExecuteFunction<spEntityFieldFetchByFieldNameEntityTypeID_Result>("log_spEntityFieldFetchByFieldNameEntityTypeID", fieldNameParameter, entityTypeIDParameter);

        }


        /// <summary>
        /// Single EntityTypeID key; a null still runs the procedure, with a typed int null.
        /// </summary>
        public ObjectResult<spEntityFieldsFetchAllByEntityTypeIDWithEvents_Result> log_spEntityFieldsFetchAllByEntityTypeIDWithEvents(Nullable<int> entityTypeID)
        {

            ObjectParameter entityTypeIDParameter;

            if (entityTypeID.HasValue)
            {

                entityTypeIDParameter = new ObjectParameter("EntityTypeID", entityTypeID);

            }

            else
            {

                entityTypeIDParameter = new ObjectParameter("EntityTypeID", typeof(int));

            }


            return ExecuteFunction<spEntityFieldsFetchAllByEntityTypeIDWithEvents_Result>("log_spEntityFieldsFetchAllByEntityTypeIDWithEvents", entityTypeIDParameter);

        }


        /// <summary>
        /// Returns the id as a nullable int row rather than as an entity row, so the caller reads
        /// the first element of the result.
        /// </summary>
        public ObjectResult<Nullable<int>> log_spEntityTypeIDFetchByEntityTypeCode(string entityTypeCode)
        {

            ObjectParameter entityTypeCodeParameter;

            if (entityTypeCode != null)
            {

                entityTypeCodeParameter = new ObjectParameter("EntityTypeCode", entityTypeCode);

            }

            else
            {

                entityTypeCodeParameter = new ObjectParameter("EntityTypeCode", typeof(string));

            }


            return ExecuteFunction<Nullable<int>>("log_spEntityTypeIDFetchByEntityTypeCode", entityTypeCodeParameter);

        }


        /// <summary>
        /// Code lookup in which a null code is sent as a typed string null and an empty code as an
        /// empty value.
        /// </summary>
        public ObjectResult<spEventFetchByCode_Result> log_spEventFetchByCode(string eventCode)
        {

            ObjectParameter eventCodeParameter;

            if (eventCode != null)
            {

                eventCodeParameter = new ObjectParameter("EventCode", eventCode);

            }

            else
            {

                eventCodeParameter = new ObjectParameter("EventCode", typeof(string));

            }


            return ExecuteFunction<spEventFetchByCode_Result>("log_spEventFetchByCode", eventCodeParameter);

        }


        /// <summary>
        /// Has the same code lookup shape as the event fetch, applied to event sources with their
        /// own result type.
        /// </summary>
        public ObjectResult<spEventSourceFetchByCode_Result> log_spEventSourceFetchByCode(string eventSourceCode)
        {

            ObjectParameter eventSourceCodeParameter;

            if (eventSourceCode != null)
            {

                eventSourceCodeParameter = new ObjectParameter("EventSourceCode", eventSourceCode);

            }

            else
            {

                eventSourceCodeParameter = new ObjectParameter("EventSourceCode", typeof(string));

            }


            return ExecuteFunction<spEventSourceFetchByCode_Result>("log_spEventSourceFetchByCode", eventSourceCodeParameter);

        }

        #endregion

    }

}

/*
 * Wraps an object context for the EDIFVSCMS_Import_Entities container and exposes one call to the
 * function import import_spArrivalInspectionStageInsert. Each of the three constructors passes the
 * base class a connection source and the fixed container name, then turns on lazy loading, so
 * instances behave the same however they were built. The insert method turns each of its 23
 * arguments into a named ObjectParameter. A null argument still gets a parameter, typed explicitly
 * instead of given a value. It then runs the function import by name through ExecuteFunction and
 * returns the resulting sequence of nullable decimals to the caller.
 */
using System;
using System.Data.Objects;

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    /// <summary>
    ///  Represents the EDIFVSCMS_Import_Entities context object. This object can be used to query and manipulate the contents of the underlying model.
    /// </summary>
    public partial class EDIFVSCMS_Import_Entities : BaseContext
    {
        /// <summary>
        /// The parameterless constructor passes this to the base as its connection string argument,
        /// so it must stay in step with the name of the configuration entry that holds the real
        /// connection details.
        /// </summary>
        public const string ConnectionString = "EDIFVSCMS_Import_Entities";
        /// <summary>
        /// Every constructor passes this same container name, so the three forms of the context
        /// differ only in where the connection comes from.
        /// </summary>
        public const string ContainerName = "EDIFVSCMS_Import_Entities";
        #region Constructors
		/// <summary>
		///  Initializes a new EDIFVSCMS_Import_Entities object using the connection string found in the 'EDIFVSCMS_Import_Entities' section of the application configuration file.
		/// </summary>
		public EDIFVSCMS_Import_Entities()
			: base(ConnectionString, ContainerName)
		{
            // Lazy loading is set in each constructor separately. If it is dropped from one,
            // contexts built through that constructor leave navigation properties unloaded until
            // they are loaded explicitly.
            this.ContextOptions.LazyLoadingEnabled = true;
		}
		
		/// <summary>
		///  Initialize a new EDIFVSCMS_Import_Entities object.
		/// </summary>
        public EDIFVSCMS_Import_Entities(string connectionString)
			: base(connectionString, ContainerName)
		{
            // The setting matches the parameterless form; only the connection text supplied by the
            // caller differs.
            this.ContextOptions.LazyLoadingEnabled = true;
		}
		
        /// <summary>
        ///  Initializes a new EDIFVSCMS_Import_Entities object using an existing EntityConnection.
        /// </summary>
        public EDIFVSCMS_Import_Entities(global::System.Data.EntityClient.EntityConnection connection)
			: base(connection, ContainerName)
		{
            // Enabled here as well, so a context built over a caller-supplied EntityConnection
            // loads related data the same way as the other two.
            this.ContextOptions.LazyLoadingEnabled = true;
		}
		
        #endregion

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<Nullable<global::System.Decimal>> import_spArrivalInspectionStageInsert(Nullable<global::System.Int32> casperSourceID, Nullable<global::System.DateTime> eventDate, Nullable<global::System.Decimal> tZOffset, Nullable<global::System.Int32> eventTypeID, Nullable<global::System.Int32> locationID, Nullable<global::System.DateTime> workDate, Nullable<global::System.Int32> shift, global::System.String @operator, Nullable<global::System.Int32> parkZoneID, global::System.String vinToken, Nullable<global::System.Int32> statusID, global::System.String comments, Nullable<global::System.Int32> carrierID, Nullable<global::System.Int32> areaID, Nullable<global::System.Int32> areaSubID, Nullable<global::System.Int32> typeID, Nullable<global::System.Int32> typeSubID, Nullable<global::System.Int32> severityID, Nullable<global::System.Int32> severitySubID, Nullable<global::System.Int32> claimID, Nullable<global::System.Int32> causeID, Nullable<global::System.Int32> eventSourceID, Nullable<global::System.Int32> dQCReprocessCount)
        {
            // Each argument below follows one pattern: a present value is wrapped with its
            // parameter name, and a missing value produces a parameter built from the CLR type
            // alone. For example, casperSourceID = 42 yields CasperSourceID = 42, while
            // casperSourceID = null yields an Int32-typed CasperSourceID with no value, which
            // reaches the database as null.
            ObjectParameter CasperSourceIDParameter;
            if (casperSourceID.HasValue)
            {
                CasperSourceIDParameter = new ObjectParameter("CasperSourceID", casperSourceID);
            }
            else
            {
                // Building the parameter from a type instead of a value gives Entity Framework the
                // parameter type it cannot infer from a missing value.
                CasperSourceIDParameter = new ObjectParameter("CasperSourceID", typeof(global::System.Int32));
            }
    
            ObjectParameter EventDateParameter;
            if (eventDate.HasValue)
            {
                EventDateParameter = new ObjectParameter("EventDate", eventDate);
            }
            else
            {
                // The null case is typed DateTime to match the argument, as is WorkDate below. The
                // type given here must change with the argument's type.
                EventDateParameter = new ObjectParameter("EventDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter TZOffsetParameter;
            if (tZOffset.HasValue)
            {
                TZOffsetParameter = new ObjectParameter("TZOffset", tZOffset);
            }
            else
            {
                // TZOffset is the only decimal argument, so its null case is typed Decimal rather
                // than Int32. Copying the surrounding integer pattern here would send the wrong
                // type.
                TZOffsetParameter = new ObjectParameter("TZOffset", typeof(global::System.Decimal));
            }
    
            ObjectParameter EventTypeIDParameter;
            if (eventTypeID.HasValue)
            {
                EventTypeIDParameter = new ObjectParameter("EventTypeID", eventTypeID);
            }
            else
            {
                EventTypeIDParameter = new ObjectParameter("EventTypeID", typeof(global::System.Int32));
            }
    
            ObjectParameter LocationIDParameter;
            if (locationID.HasValue)
            {
                LocationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                LocationIDParameter = new ObjectParameter("LocationID", typeof(global::System.Int32));
            }
    
            ObjectParameter WorkDateParameter;
            if (workDate.HasValue)
            {
                WorkDateParameter = new ObjectParameter("WorkDate", workDate);
            }
            else
            {
                // WorkDate is handled the same way as EventDate. The two are separate parameters,
                // and a null in one does not affect the other.
                WorkDateParameter = new ObjectParameter("WorkDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter ShiftParameter;
            if (shift.HasValue)
            {
                ShiftParameter = new ObjectParameter("Shift", shift);
            }
            else
            {
                ShiftParameter = new ObjectParameter("Shift", typeof(global::System.Int32));
            }
    
            ObjectParameter OperatorParameter;
            // Strings are reference types, so the test is against null instead of HasValue. An
            // empty string is not null and is sent as a value.
            if (@operator != null)
            {
                // The verbatim identifier @operator lets the C# keyword serve as the argument
                // name; the database parameter itself is named Operator.
                OperatorParameter = new ObjectParameter("Operator", @operator);
            }
            else
            {
                OperatorParameter = new ObjectParameter("Operator", typeof(global::System.String));
            }
    
            ObjectParameter ParkZoneIDParameter;
            if (parkZoneID.HasValue)
            {
                ParkZoneIDParameter = new ObjectParameter("ParkZoneID", parkZoneID);
            }
            else
            {
                ParkZoneIDParameter = new ObjectParameter("ParkZoneID", typeof(global::System.Int32));
            }
    
            ObjectParameter VinTokenParameter;
            // This is the same null test as for the operator text: only a null vinToken becomes a
            // value-less String parameter.
            if (vinToken != null)
            {
                VinTokenParameter = new ObjectParameter("VinToken", vinToken);
            }
            else
            {
                VinTokenParameter = new ObjectParameter("VinToken", typeof(global::System.String));
            }
    
            ObjectParameter StatusIDParameter;
            if (statusID.HasValue)
            {
                StatusIDParameter = new ObjectParameter("StatusID", statusID);
            }
            else
            {
                StatusIDParameter = new ObjectParameter("StatusID", typeof(global::System.Int32));
            }
    
            ObjectParameter CommentsParameter;
            // Comments follow the same string rule, so passing null and passing an empty string
            // produce different parameters.
            if (comments != null)
            {
                CommentsParameter = new ObjectParameter("Comments", comments);
            }
            else
            {
                CommentsParameter = new ObjectParameter("Comments", typeof(global::System.String));
            }
    
            ObjectParameter CarrierIDParameter;
            // From here on, every remaining argument is a nullable Int32 handled by the HasValue
            // pattern. Each name string must match the parameter name declared for the function
            // import.
            if (carrierID.HasValue)
            {
                CarrierIDParameter = new ObjectParameter("CarrierID", carrierID);
            }
            else
            {
                CarrierIDParameter = new ObjectParameter("CarrierID", typeof(global::System.Int32));
            }
    
            ObjectParameter AreaIDParameter;
            if (areaID.HasValue)
            {
                AreaIDParameter = new ObjectParameter("AreaID", areaID);
            }
            else
            {
                AreaIDParameter = new ObjectParameter("AreaID", typeof(global::System.Int32));
            }
    
            ObjectParameter AreaSubIDParameter;
            if (areaSubID.HasValue)
            {
                AreaSubIDParameter = new ObjectParameter("AreaSubID", areaSubID);
            }
            else
            {
                AreaSubIDParameter = new ObjectParameter("AreaSubID", typeof(global::System.Int32));
            }
    
            ObjectParameter TypeIDParameter;
            if (typeID.HasValue)
            {
                TypeIDParameter = new ObjectParameter("TypeID", typeID);
            }
            else
            {
                TypeIDParameter = new ObjectParameter("TypeID", typeof(global::System.Int32));
            }
    
            ObjectParameter TypeSubIDParameter;
            if (typeSubID.HasValue)
            {
                TypeSubIDParameter = new ObjectParameter("TypeSubID", typeSubID);
            }
            else
            {
                TypeSubIDParameter = new ObjectParameter("TypeSubID", typeof(global::System.Int32));
            }
    
            ObjectParameter SeverityIDParameter;
            if (severityID.HasValue)
            {
                SeverityIDParameter = new ObjectParameter("SeverityID", severityID);
            }
            else
            {
                SeverityIDParameter = new ObjectParameter("SeverityID", typeof(global::System.Int32));
            }
    
            ObjectParameter SeveritySubIDParameter;
            if (severitySubID.HasValue)
            {
                SeveritySubIDParameter = new ObjectParameter("SeveritySubID", severitySubID);
            }
            else
            {
                SeveritySubIDParameter = new ObjectParameter("SeveritySubID", typeof(global::System.Int32));
            }
    
            ObjectParameter ClaimIDParameter;
            if (claimID.HasValue)
            {
                ClaimIDParameter = new ObjectParameter("ClaimID", claimID);
            }
            else
            {
                ClaimIDParameter = new ObjectParameter("ClaimID", typeof(global::System.Int32));
            }
    
            ObjectParameter CauseIDParameter;
            if (causeID.HasValue)
            {
                CauseIDParameter = new ObjectParameter("CauseID", causeID);
            }
            else
            {
                CauseIDParameter = new ObjectParameter("CauseID", typeof(global::System.Int32));
            }
    
            ObjectParameter EventSourceIDParameter;
            if (eventSourceID.HasValue)
            {
                EventSourceIDParameter = new ObjectParameter("EventSourceID", eventSourceID);
            }
            else
            {
                EventSourceIDParameter = new ObjectParameter("EventSourceID", typeof(global::System.Int32));
            }
    
            ObjectParameter DQCReprocessCountParameter;
            if (dQCReprocessCount.HasValue)
            {
                DQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", dQCReprocessCount);
            }
            else
            {
                // This is the last parameter built. Adding an argument to the method means adding
                // a matching block like this one and adding the new parameter to the call below.
                DQCReprocessCountParameter = new ObjectParameter("DQCReprocessCount", typeof(global::System.Int32));
            }
            // ExecuteFunction runs the function import named by the first argument with all 23
            // parameters and returns an ObjectResult of nullable decimals. The call executes at
            // this point, and an ObjectResult can be enumerated only once, so a caller needing the
            // values more than once should copy them into a list first.
            return this.ExecuteFunction<global::System.Nullable<global::System.Decimal>>("import_spArrivalInspectionStageInsert", CasperSourceIDParameter, EventDateParameter, TZOffsetParameter, EventTypeIDParameter, LocationIDParameter, WorkDateParameter, ShiftParameter, OperatorParameter, ParkZoneIDParameter, VinTokenParameter, StatusIDParameter, CommentsParameter, CarrierIDParameter, AreaIDParameter, AreaSubIDParameter, TypeIDParameter, TypeSubIDParameter, SeverityIDParameter, SeveritySubIDParameter, ClaimIDParameter, CauseIDParameter, EventSourceIDParameter, DQCReprocessCountParameter);
        }
    }
}

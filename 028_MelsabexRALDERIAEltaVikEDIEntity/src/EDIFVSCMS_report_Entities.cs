/*
 * Wraps four reporting procedures behind a context that can be built from the configured name, a
 * connection string or an existing EntityConnection. Every constructor uses the same container
 * name and switches lazy loading on. Each method turns its nullable arguments into named
 * ObjectParameters, leaving null ones typed but without a value, and returns the procedure's rows
 * from the inherited ExecuteFunction as typed result objects.
 */
using System;
using System.Data.EntityClient;
using System.Data.SqlClient;
using System.Data.Objects;
using System.Data.Objects.DataClasses;
using System.Xml.Serialization;
using Melsabex.RALDERIA.EltaVik.EDI.Entity;

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    #region Contexts
    
    /// <summary>
    /// No Metadata Documentation available.
    /// </summary>
    public class EDIFVSCMS_report_Entities : BaseContext
    {
        /// <summary>
        /// The default constructor hands this name to the base to locate the connection entry in
        /// the application configuration.
        /// </summary>
        public const string ConnectionString = "EDIFVSCMS_report_Entities";
        /// <summary>
        /// This container name is passed by all three constructors, so the context binds to the
        /// same container whichever connection source is used.
        /// </summary>
        public const string ContainerName = "EDIFVSCMS_report_Entities";

        #region Constructors
    
        /// <summary>
        /// Initializes a new EDIFVSCMS_report_Entities object using the connection string found in the 'EDIFVSCMS_report_Entities' section of the application configuration file.
        /// </summary>
        public EDIFVSCMS_report_Entities() : base(ConnectionString, ContainerName)
        {
            // Lazy loading is set separately in each constructor, so any constructor added later
            // must set it too or behave differently.
            this.ContextOptions.LazyLoadingEnabled = true;
        }
    
        /// <summary>
        /// Initialize a new EDIFVSCMS_report_Entities object.
        /// </summary>
        public EDIFVSCMS_report_Entities(string connectionString) : base(connectionString, ContainerName)
        {
            // The given connection string replaces the configured one, while the container name
            // stays fixed.
            this.ContextOptions.LazyLoadingEnabled = true;
        }
    
        /// <summary>
        /// Initialize a new EDIFVSCMS_report_Entities object.
        /// </summary>
        public EDIFVSCMS_report_Entities(EntityConnection connection) : base(connection, ContainerName)
        {
            // An already created EntityConnection is reused here instead of building one from
            // configuration.
            this.ContextOptions.LazyLoadingEnabled = true;
        }

        #endregion

        #region Methods
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<report_spTMexTripStartTripCompleteReportTC_Result> report_spTMexTripStartTripCompleteReportTC(Nullable<System.DateTime> beginDate, Nullable<System.DateTime> endDate)
        {
            // Either end of the date range may be null and is then sent as a typed NULL. What an
            // open bound means is up to the procedure.
            ObjectParameter beginDateParameter;
            if (beginDate.HasValue)
            {
                beginDateParameter = new ObjectParameter("BeginDate", beginDate);
            }
            else
            {
                beginDateParameter = new ObjectParameter("BeginDate", typeof(System.DateTime));
            }
    
            ObjectParameter endDateParameter;
            if (endDate.HasValue)
            {
                endDateParameter = new ObjectParameter("EndDate", endDate);
            }
            else
            {
                endDateParameter = new ObjectParameter("EndDate", typeof(System.DateTime));
            }
    
            // The function name string must match the import exactly, including the report_ prefix
            // and the TC suffix.
            return base.ExecuteFunction<report_spTMexTripStartTripCompleteReportTC_Result>("report_spTMexTripStartTripCompleteReportTC", beginDateParameter, endDateParameter);
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<report_spTMexTripStartTripCompleteReportTS_Result> report_spTMexTripStartTripCompleteReportTS(Nullable<System.DateTime> beginDate, Nullable<System.DateTime> endDate)
        {
            ObjectParameter beginDateParameter;
            if (beginDate.HasValue)
            {
                beginDateParameter = new ObjectParameter("BeginDate", beginDate);
            }
            else
            {
                beginDateParameter = new ObjectParameter("BeginDate", typeof(System.DateTime));
            }
    
            ObjectParameter endDateParameter;
            if (endDate.HasValue)
            {
                endDateParameter = new ObjectParameter("EndDate", endDate);
            }
            else
            {
                endDateParameter = new ObjectParameter("EndDate", typeof(System.DateTime));
            }
    
            // This call takes the same date range as the TC report, but it calls a different
            // function and returns a different result type, so the two cannot share one call site.
            return base.ExecuteFunction<report_spTMexTripStartTripCompleteReportTS_Result>("report_spTMexTripStartTripCompleteReportTS", beginDateParameter, endDateParameter);
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<spTMexTripCompleteTransmissionDetail_Result> spTMexTripCompleteTransmissionDetail(Nullable<System.DateTime> beginDate, Nullable<System.DateTime> endDate, Nullable<int> eDIPartnerID, Nullable<decimal> diff)
        {
            ObjectParameter beginDateParameter;
            if (beginDate.HasValue)
            {
                beginDateParameter = new ObjectParameter("BeginDate", beginDate);
            }
            else
            {
                beginDateParameter = new ObjectParameter("BeginDate", typeof(System.DateTime));
            }
    
            ObjectParameter endDateParameter;
            if (endDate.HasValue)
            {
                endDateParameter = new ObjectParameter("EndDate", endDate);
            }
            else
            {
                endDateParameter = new ObjectParameter("EndDate", typeof(System.DateTime));
            }
    
            // The partner id is optional and is sent as NULL when absent.
            ObjectParameter eDIPartnerIDParameter;
            if (eDIPartnerID.HasValue)
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", typeof(int));
            }
    
            // A given Diff such as 1.5 is boxed as a decimal, and an absent one is declared with
            // typeof(decimal) so that its NULL still has a type.
            ObjectParameter diffParameter;
            if (diff.HasValue)
            {
                diffParameter = new ObjectParameter("Diff", diff);
            }
            else
            {
                diffParameter = new ObjectParameter("Diff", typeof(decimal));
            }
    
            // This function name has no report_ prefix, unlike the two methods above, so the exact
            // string matters when it is copied or renamed.
            return base.ExecuteFunction<spTMexTripCompleteTransmissionDetail_Result>("spTMexTripCompleteTransmissionDetail", beginDateParameter, endDateParameter, eDIPartnerIDParameter, diffParameter);
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<spTMexTripStartTransmissionDetail_Result> spTMexTripStartTransmissionDetail(Nullable<System.DateTime> beginDate, Nullable<System.DateTime> endDate, Nullable<int> eDIPartnerID, Nullable<decimal> diff)
        {
            ObjectParameter beginDateParameter;
            if (beginDate.HasValue)
            {
                beginDateParameter = new ObjectParameter("BeginDate", beginDate);
            }
            else
            {
                beginDateParameter = new ObjectParameter("BeginDate", typeof(System.DateTime));
            }
    
            ObjectParameter endDateParameter;
            if (endDate.HasValue)
            {
                endDateParameter = new ObjectParameter("EndDate", endDate);
            }
            else
            {
                endDateParameter = new ObjectParameter("EndDate", typeof(System.DateTime));
            }
    
            ObjectParameter eDIPartnerIDParameter;
            if (eDIPartnerID.HasValue)
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", typeof(int));
            }
    
            ObjectParameter diffParameter;
            if (diff.HasValue)
            {
                diffParameter = new ObjectParameter("Diff", diff);
            }
            else
            {
                diffParameter = new ObjectParameter("Diff", typeof(decimal));
            }
    
            // This mirrors the trip-complete call, with the same four parameters, but runs the
            // start procedure and yields spTMexTripStartTransmissionDetail_Result rows.
            return base.ExecuteFunction<spTMexTripStartTransmissionDetail_Result>("spTMexTripStartTransmissionDetail", beginDateParameter, endDateParameter, eDIPartnerIDParameter, diffParameter);
        }

        #endregion
    }
    

    #endregion

}

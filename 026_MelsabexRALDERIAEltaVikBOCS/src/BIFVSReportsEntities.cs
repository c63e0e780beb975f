/*
 * Exposes six public methods over four report stored procedures on an Entity Framework 6 context.
 * Each method wraps its arguments with Parameter, which adds "@" and turns null into DBNull. It
 * then hands them to Execute, which builds an EXEC statement naming them in order and returns a
 * query that runs only when enumerated. Callers must enumerate the result, for example with ToList
 * as the transmission report does, before the context is disposed.
 */
using System;
using System.Data.Entity;
using System.Data.Entity.Infrastructure;
using System.Data.SqlClient;
using System.Linq;
using Melsabex.RALDERIA.EltaVik.BIFVSReports.Entity;

namespace Melsabex.RALDERIA.EltaVik.BIFVSReports.EntityDataModel
{
    /// <summary>
    /// The BIFVS reports database (connection string "BIFVSReportsEntities"): its report stored
    /// procedures, run through Entity Framework 6.
    /// </summary>
    public class BIFVSReportsEntities : DbContext
    {
        /// <summary>
        /// A static constructor runs once, before the first instance exists, so the initializer is
        /// cleared before any context reaches the database.
        /// </summary>
        static BIFVSReportsEntities()
        {
            // The database exists already: it is never created or checked against a model.
            Database.SetInitializer<BIFVSReportsEntities>(null);
        }

        /// <summary>
        /// The "name=" form makes EF6 take the connection string only from configuration and fail
        /// when the entry is absent, rather than reading the text as a database name.
        /// </summary>
        public BIFVSReportsEntities()
            : base("name=BIFVSReportsEntities")
        {
            // The configured data timeout (MELSABEX/Melsabex.Data), which the lateness reports save and restore.
            this.Database.CommandTimeout = (int)Melsabex.Data.ConfigCache.GetTimeout();
        }

        public virtual DbRawSqlQuery<spTMexTripStartTripCompleteReportTS_Result> spTMexTripStartTripCompleteReportTS(Nullable<DateTime> beginDate, Nullable<DateTime> endDate)
        {
            // Sends "EXEC dbo.spTMexTripStartTripCompleteReportTS @BeginDate, @EndDate". The
            // values reach the procedure by position, so this order must match the procedure's own
            // parameter order.
            return Execute<spTMexTripStartTripCompleteReportTS_Result>("spTMexTripStartTripCompleteReportTS", Parameter("BeginDate", beginDate), Parameter("EndDate", endDate));
        }

        public virtual DbRawSqlQuery<spTMexTripStartTripCompleteReportTC_Result> spTMexTripStartTripCompleteReportTC(Nullable<DateTime> beginDate, Nullable<DateTime> endDate)
        {
            return Execute<spTMexTripStartTripCompleteReportTC_Result>("spTMexTripStartTripCompleteReportTC", Parameter("BeginDate", beginDate), Parameter("EndDate", endDate));
        }

        /// <summary>
        /// Shares its procedure name with the two-date overload but sends six positional values,
        /// starting with DepotRef. A caller passing only two dates gets the other overload.
        /// </summary>
        public virtual DbRawSqlQuery<spTMexTripStartTripCompleteReportTS_Result> spTMexTripStartTripCompleteReportTS(Nullable<int> depotRef, Nullable<DateTime> dateFrom, Nullable<DateTime> dateTo, Nullable<int> tripStartReqDuration, Nullable<int> tripCompleteReqDuration, string sortBy)
        {
            return Execute<spTMexTripStartTripCompleteReportTS_Result>("spTMexTripStartTripCompleteReportTS", Parameter("DepotRef", depotRef), Parameter("DateFrom", dateFrom), Parameter("DateTo", dateTo),
                Parameter("TripStartReqDuration", tripStartReqDuration), Parameter("TripCompleteReqDuration", tripCompleteReqDuration), Parameter("SortBy", sortBy));
        }

        public virtual DbRawSqlQuery<spTMexTripStartTripCompleteReportTC_Result> spTMexTripStartTripCompleteReportTC(Nullable<int> depotRef, Nullable<DateTime> dateFrom, Nullable<DateTime> dateTo, Nullable<int> tripStartReqDuration, Nullable<int> tripCompleteReqDuration, string sortBy)
        {
            return Execute<spTMexTripStartTripCompleteReportTC_Result>("spTMexTripStartTripCompleteReportTC", Parameter("DepotRef", depotRef), Parameter("DateFrom", dateFrom), Parameter("DateTo", dateTo),
                Parameter("TripStartReqDuration", tripStartReqDuration), Parameter("TripCompleteReqDuration", tripCompleteReqDuration), Parameter("SortBy", sortBy));
        }

        public virtual DbRawSqlQuery<spTMexTripStartTransmissionDetail_Result> spTMexTripStartTransmissionDetail(Nullable<DateTime> beginDate, Nullable<DateTime> endDate, Nullable<int> eDIPartnerID, Nullable<decimal> diff, Nullable<int> locationID)
        {
            return Execute<spTMexTripStartTransmissionDetail_Result>("spTMexTripStartTransmissionDetail", Parameter("BeginDate", beginDate), Parameter("EndDate", endDate),
                Parameter("EDIPartnerID", eDIPartnerID), Parameter("Diff", diff), Parameter("LocationID", locationID));
        }

        public virtual DbRawSqlQuery<spTMexTripCompleteTransmissionDetail_Result> spTMexTripCompleteTransmissionDetail(Nullable<DateTime> beginDate, Nullable<DateTime> endDate, Nullable<int> eDIPartnerID, Nullable<decimal> diff, Nullable<int> locationID)
        {
            return Execute<spTMexTripCompleteTransmissionDetail_Result>("spTMexTripCompleteTransmissionDetail", Parameter("BeginDate", beginDate), Parameter("EndDate", endDate),
                Parameter("EDIPartnerID", eDIPartnerID), Parameter("Diff", diff), Parameter("LocationID", locationID));
        }

        /// <summary>
        /// Runs dbo.procedure with the parameters in their order; a null value is sent as NULL.
        /// </summary>
        private DbRawSqlQuery<T> Execute<T>(string procedure, params SqlParameter[] parameters)
        {
            // For the start detail call this yields "EXEC dbo.spTMexTripStartTransmissionDetail
            // @BeginDate, @EndDate, @EDIPartnerID, @Diff, @LocationID". Only names enter the SQL
            // text, and the values travel as parameters. Each enumeration of the returned query
            // runs the procedure again.
            return this.Database.SqlQuery<T>("EXEC dbo." + procedure + " " + string.Join(", ", parameters.Select(p => p.ParameterName)), parameters);
        }

        private static SqlParameter Parameter(string name, object value)
        {
            // The "@" matches the names written into the EXEC text. A null Nullable boxes to a
            // null reference, and ADO.NET treats a parameter whose Value is null as not supplied,
            // so it is replaced with DBNull.Value.
            return new SqlParameter("@" + name, value ?? DBNull.Value);
        }
    }
}

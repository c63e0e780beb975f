/*
 * Reads an EDI proof-of-delivery certificate count for a vessel voyage and builds TS and TC
 * lateness reports from stored procedures. Each report selector lifts the command timeout for its
 * call and then puts the saved value back. The BYDotStatus variants call those selectors and keep
 * only rows whose fdDiff falls in the band named by the status string. The TS and TC paths match
 * step for step and differ only in the procedure and the row type.
 */
using System;
using System.Collections.Generic;
using System.Dynamic;
using System.Linq;
using Melsabex.RALDERIA.EltaVik.BIFVSReports.Entity;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public partial class TdMEDIReports
    {
        /// <summary>
        /// Only the member names are used below, compared case-insensitively against the status
        /// text. The numeric values 1 to 3 play no part in the filtering.
        /// </summary>
        public enum BandDotRatingEnum { Yellow = 1, RedFlag = 2, Red = 3 };

        public static int TdmEDIPODCertificateCountSelect(int vesselVoyageID)
        {
            using (var ralderiaEntities = new EntityDataModel.RALDERIAEntities())
            {
                // FirstOrDefault yields null when the procedure returns no row, and .Value then
                // throws InvalidOperationException. A missing count therefore surfaces as an
                // exception, not as 0.
                int? result = ralderiaEntities.tdm_spEDIPODCertificateCountSelect(vesselVoyageID).FirstOrDefault();
                return result.Value;
            }
        }

        #region Unload Lateness Reports

        public static List<BIFVSReports.Entity.spTMexTripStartTripCompleteReportTS_Result> TdmEDIUnloadTSLatenessReportSelect(DateTime dateFrom, DateTime dateTo, int depotRef, int tripStartReqDuration, int tripCompleteReqDuration, string sortBy)
        {
            using (var ralderiaEntities = new BIFVSReports.EntityDataModel.BIFVSReportsEntities())
            {
                // The current timeout is saved before it is set to 0, which ADO.NET treats as no
                // limit, so a long report is not cut off. CommandTimeout.Value throws if the
                // context has no timeout set.
                Int64 iMethodCallTimeout = ((System.Data.Entity.Infrastructure.IObjectContextAdapter)ralderiaEntities).ObjectContext.CommandTimeout.Value;
                ((System.Data.Entity.Infrastructure.IObjectContextAdapter)ralderiaEntities).ObjectContext.CommandTimeout = 0;

                // ToList runs the procedure and reads every row while the unlimited timeout is in
                // effect. The saved value is restored only after ToList returns.
                System.Collections.Generic.List<BIFVSReports.Entity.spTMexTripStartTripCompleteReportTS_Result> result = ralderiaEntities.spTMexTripStartTripCompleteReportTS(depotRef, dateFrom, dateTo, tripStartReqDuration, tripCompleteReqDuration, sortBy).ToList();
                ((System.Data.Entity.Infrastructure.IObjectContextAdapter)ralderiaEntities).ObjectContext.CommandTimeout = (Int32)iMethodCallTimeout;
                return result;
            }
        }

        /// <summary>
        /// The whole report is fetched first and then filtered in memory. Bands are half-open:
        /// Yellow keeps 0.25 &lt;= fdDiff &lt; 0.5, RedFlag keeps 0.5 &lt;= fdDiff &lt; 0.75, and
        /// Red keeps 0.75 &lt;= fdDiff &lt; 1. For example, fdDiff 0.5 goes to RedFlag, not Yellow,
        /// and 0.2 and 1.0 fall in no band. DotStatus must not be null, and any text other than the
        /// three names yields an empty list.
        /// </summary>
        public static List<BIFVSReports.Entity.spTMexTripStartTripCompleteReportTS_Result> TdmEDIUnloadTSLatenessReportSelectBYDotStatus(DateTime dateFrom, DateTime dateTo, int depotRef, int tripStartReqDuration, int tripCompleteReqDuration, string DotStatus, string sortBy)
        {
            List<BIFVSReports.Entity.spTMexTripStartTripCompleteReportTS_Result> tsResult = TdmEDIUnloadTSLatenessReportSelect(dateFrom, dateTo, depotRef, tripStartReqDuration, tripCompleteReqDuration, sortBy);
            // ToUpper on both sides makes the match case-insensitive, so "redflag" or "REDFLAG"
            // selects the RedFlag band.
            if (DotStatus.ToUpper() == BandDotRatingEnum.Yellow.ToString().ToUpper())
                return tsResult.FindAll(t => t.fdDiff >= 0.25M && t.fdDiff < 0.5M);
            else if (DotStatus.ToUpper() == BandDotRatingEnum.RedFlag.ToString().ToUpper())
                return tsResult.FindAll(t => t.fdDiff >= 0.5M && t.fdDiff < 0.75M);
            else if (DotStatus.ToUpper() == BandDotRatingEnum.Red.ToString().ToUpper())
                return tsResult.FindAll(t => t.fdDiff >= 0.75M && t.fdDiff < 1);
            else
                return new List<BIFVSReports.Entity.spTMexTripStartTripCompleteReportTS_Result>();
        }

        /// <summary>
        /// Works the same way as the TS selector but calls the TC procedure: the timeout is saved,
        /// set to 0 for the call, and restored afterwards.
        /// </summary>
        public static List<BIFVSReports.Entity.spTMexTripStartTripCompleteReportTC_Result> TdmEDIUnloadTCLatenessReportSelect(DateTime dateFrom, DateTime dateTo, int depotRef, int tripStartReqDuration, int tripCompleteReqDuration, string sortBy)
        {
            using (var ralderiaEntities = new BIFVSReports.EntityDataModel.BIFVSReportsEntities())
            {
                Int64 iMethodCallTimeout = ((System.Data.Entity.Infrastructure.IObjectContextAdapter)ralderiaEntities).ObjectContext.CommandTimeout.Value;
                ((System.Data.Entity.Infrastructure.IObjectContextAdapter)ralderiaEntities).ObjectContext.CommandTimeout = 0;

                System.Collections.Generic.List<BIFVSReports.Entity.spTMexTripStartTripCompleteReportTC_Result> result = ralderiaEntities.spTMexTripStartTripCompleteReportTC(depotRef, dateFrom, dateTo, tripStartReqDuration, tripCompleteReqDuration, sortBy).ToList();
                ((System.Data.Entity.Infrastructure.IObjectContextAdapter)ralderiaEntities).ObjectContext.CommandTimeout = (Int32)iMethodCallTimeout;
                return result;
            }
        }

        /// <summary>
        /// Applies the same banding as the TS variant to TC rows. It loads the full TC report, and
        /// FindAll keeps the rows in the chosen fdDiff range; an unknown status gives an empty
        /// list.
        /// </summary>
        public static List<BIFVSReports.Entity.spTMexTripStartTripCompleteReportTC_Result> TdmEDIUnloadTCLatenessReportSelectBYDotStatus(DateTime dateFrom, DateTime dateTo, int depotRef, int tripStartReqDuration, int tripCompleteReqDuration, string DotStatus, string sortBy)
        {
            List<BIFVSReports.Entity.spTMexTripStartTripCompleteReportTC_Result> tcResult = TdmEDIUnloadTCLatenessReportSelect(dateFrom, dateTo, depotRef, tripStartReqDuration, tripCompleteReqDuration, sortBy);
            if (DotStatus.ToUpper() == BandDotRatingEnum.Yellow.ToString().ToUpper())
                return tcResult.FindAll(t => t.fdDiff >= 0.25M && t.fdDiff < 0.5M);
            else if (DotStatus.ToUpper() == BandDotRatingEnum.RedFlag.ToString().ToUpper())
                return tcResult.FindAll(t => t.fdDiff >= 0.5M && t.fdDiff < 0.75M);
            else if (DotStatus.ToUpper() == BandDotRatingEnum.Red.ToString().ToUpper())
                return tcResult.FindAll(t => t.fdDiff >= 0.75M && t.fdDiff < 1);
            else
                return new List<BIFVSReports.Entity.spTMexTripStartTripCompleteReportTC_Result>();
        }
        #endregion
    }
}

/*
 * Runs two trip transmission detail reports, one for trip starts and one for trip completes, by
 * calling a database stored procedure for each. Both methods take the same five filters and pass
 * them through unchanged. Each call opens and disposes its own entity context, so no state is
 * shared between calls.
 */
#region using...

using System;
using System.Collections.Generic;
using System.Linq;
using Melsabex.RALDERIA.EltaVik.BIFVSReports.Entity;
using Melsabex.RALDERIA.EltaVik.BIFVSReports.EntityDataModel;

#endregion

namespace Melsabex.RALDERIA.EltaVik.BO.CS {
    public partial class TdMEDIReports {

        #region TripStartTransmissionDetail

        /// <summary>
        /// Get Trip Start Transmission Detail Results
        /// </summary>
        public static List<spTMexTripStartTransmissionDetail_Result> TripStartTransmissionDetail(
           DateTime beginDate
                , DateTime endDate
                , int partnerID
                , decimal diff
                , int locationID) {

            // A new context per call keeps the method static and independent; the connection is
            // released when the using block ends, even on exceptions.
            using (BIFVSReportsEntities db = new BIFVSReportsEntities()) {
                // ToList reads every row before the context is disposed, since enumerating the
                // results after disposal would fail.
                return db.spTMexTripStartTransmissionDetail(
                    beginDate
                    , endDate
                    , partnerID
                    , diff
                    , locationID).ToList();
            }

        }
        #endregion TripStartTransmissionDetail

        #region TripCompleteTransmissionDetail

        /// <summary>
        /// Get Trip Complete Transmission Detail Results
        /// </summary>
        public static List<spTMexTripCompleteTransmissionDetail_Result> TripCompleteTransmissionDetail(
           DateTime beginDate
                , DateTime endDate
                , int partnerID
                , decimal diff
                , int locationID) {

            // Uses the same per-call context lifetime as the trip start report.
            using (BIFVSReportsEntities db = new BIFVSReportsEntities()) {
                // Materialized inside the using block for the same reason as the trip start call.
                return db.spTMexTripCompleteTransmissionDetail(
                    beginDate
                    , endDate
                    , partnerID
                    , diff
                    , locationID).ToList();
            }

        }
        #endregion TripCompleteTransmissionDetail

    }

}

/*
 * Summarises trip records for a date range per partner and location: how many records fall into
 * each band of fdDiff, and each band's share of that location's total. One stored-procedure call
 * loads every row into a list inside an entity context. In-memory LINQ then derives the distinct
 * partner/location rows, a total count per key and six band counts per key, and left-joins them
 * onto the distinct rows. The result is built into a list before the context is disposed.
 */
using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Linq;
using Melsabex.RALDERIA.EltaVik.BIFVSReports.Entity;
using Melsabex.RALDERIA.EltaVik.BIFVSReports.EntityDataModel;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public partial class TdMEDIReports
    {
        /// <summary>
        /// beginDate and endDate go straight to the stored procedure without being checked here. An
        /// empty result set yields an empty list.
        /// </summary>
        public static List<TMexTSTCTransmissionReport> GetTMexTripCompleteTransmissionData(DateTime beginDate, DateTime endDate)
        {
            List<spTMexTripStartTripCompleteReportTC_Result> allResults = null;
            using (BIFVSReportsEntities context = new BIFVSReportsEntities())
            {
                // ToList runs the procedure once, so the eight queries below enumerate the same
                // in-memory rows rather than calling the database again.
                allResults = context.spTMexTripStartTripCompleteReportTC(beginDate, endDate).ToList();

                var locationGroupings = from t in allResults
                                        select new { t.fdEDIPartnerID, t.fdName, t.fdLocationID, t.fdLocationName };

                // Distinct compares all four anonymous-type properties by value. If one
                // partner/location ID pair appears with two different names, it yields two output
                // rows, and both get the same counts because the joins below match on the IDs
                // only.
                locationGroupings = locationGroupings.Distinct();
                // Every key in locationGroupings comes from these same rows, so each one finds a
                // total of at least 1. That keeps the percentage divisions below from dividing by
                // zero.
                var totals = from t in allResults
                             group t by new { t.fdEDIPartnerID, t.fdLocationID } into grp
                             select new { grp.Key.fdEDIPartnerID, grp.Key.fdLocationID, fdTotal = grp.Count() };

                // Band 1 holds fdDiff strictly below 0.25.
                var totalsR1 = from t in allResults
                               where t.fdDiff < (decimal).25
                               group t by new { t.fdEDIPartnerID, t.fdLocationID } into grp
                               select new { grp.Key.fdEDIPartnerID, grp.Key.fdLocationID, fdTotalR1 = grp.Count() };

                // Band 2 is the half-open interval from 0.25 up to, but not including, 1.
                var totalsR2 = from t in allResults
                               where t.fdDiff >= (decimal).25 && t.fdDiff < (decimal)1
                               group t by new { t.fdEDIPartnerID, t.fdLocationID } into grp
                               select new { grp.Key.fdEDIPartnerID, grp.Key.fdLocationID, fdTotalR2 = grp.Count() };

                // Band 3 includes both ends, 1 and 20, so a value of exactly 20 lands here and not
                // in band 4.
                var totalsR3 = from t in allResults
                               where t.fdDiff >= (decimal)1 && t.fdDiff <= (decimal)20
                               group t by new { t.fdEDIPartnerID, t.fdLocationID } into grp
                               select new { grp.Key.fdEDIPartnerID, grp.Key.fdLocationID, fdTotalR3 = grp.Count() };

                // Band 4 runs from just above 20 up to 90. Values above 90 fall into none of bands
                // 1 to 4 but still count in the total.
                var totalsR4 = from t in allResults
                               where t.fdDiff > (decimal)20 && t.fdDiff <= (decimal)90
                               group t by new { t.fdEDIPartnerID, t.fdLocationID } into grp
                               select new { grp.Key.fdEDIPartnerID, grp.Key.fdLocationID, fdTotalR4 = grp.Count() };

                // Band 5 overlaps bands 3 and 4. For fdDiff values 0.1, 0.5, 5, 50 and 100, bands
                // 1 to 4 each count 1 and band 5 counts 3.
                var totalsR5 = from t in allResults
                               where t.fdDiff >= (decimal)1.00
                               group t by new { t.fdEDIPartnerID, t.fdLocationID } into grp
                               select new { grp.Key.fdEDIPartnerID, grp.Key.fdLocationID, fdTotalR5 = grp.Count() };

                // The test is strict, so exactly 0.25 is in band 2 but not band 6. With the values
                // 0.1, 0.5, 5, 50 and 100, band 6 counts 4.
                var totalsR6 = from t in allResults
                               where t.fdDiff > (decimal).25
                               group t by new { t.fdEDIPartnerID, t.fdLocationID } into grp
                               select new { grp.Key.fdEDIPartnerID, grp.Key.fdLocationID, fdTotalR6 = grp.Count() };

                // Each join into a group followed by DefaultIfEmpty is a left outer join: a key
                // with no rows in a band keeps its row with a null band, which the select turns
                // into 0. Matching works because both anonymous keys use the same property names
                // and types. Percentages are count times 100 divided by the key's total; one
                // band-1 row out of 5 gives 20. TotalPercentage is fixed at 100, band 6 has no
                // percentage, and a null location ID becomes 0.
                var reportData = from result in locationGroupings
                                 join t in totals on
                                     new { result.fdEDIPartnerID, result.fdLocationID } equals new { t.fdEDIPartnerID, t.fdLocationID } into joinedTotals
                                 from totalRecords in joinedTotals.DefaultIfEmpty()
                                 join r1 in totalsR1 on
                                     new { result.fdEDIPartnerID, result.fdLocationID } equals new { r1.fdEDIPartnerID, r1.fdLocationID } into joinedRange1
                                 from r1 in joinedRange1.DefaultIfEmpty()
                                 join r2 in totalsR2 on
                                     new { result.fdEDIPartnerID, result.fdLocationID } equals new { r2.fdEDIPartnerID, r2.fdLocationID } into joinedRange2
                                 from r2 in joinedRange2.DefaultIfEmpty()
                                 join r3 in totalsR3 on
                                     new { result.fdEDIPartnerID, result.fdLocationID } equals new { r3.fdEDIPartnerID, r3.fdLocationID } into joinedRange3
                                 from r3 in joinedRange3.DefaultIfEmpty()
                                 join r4 in totalsR4 on
                                     new { result.fdEDIPartnerID, result.fdLocationID } equals new { r4.fdEDIPartnerID, r4.fdLocationID } into joinedRange4
                                 from r4 in joinedRange4.DefaultIfEmpty()
                                 join r5 in totalsR5 on
                                     new { result.fdEDIPartnerID, result.fdLocationID } equals new { r5.fdEDIPartnerID, r5.fdLocationID } into joinedRange5
                                 from r5 in joinedRange5.DefaultIfEmpty()
                                 join r6 in totalsR6 on
                                     new { result.fdEDIPartnerID, result.fdLocationID } equals new { r6.fdEDIPartnerID, r6.fdLocationID } into joinedRange6
                                 from r6 in joinedRange6.DefaultIfEmpty()
                                 select (new TMexTSTCTransmissionReport
                                 {
                                     PartnerID = (int)result.fdEDIPartnerID,
                                     PartnerName = result.fdName,
                                     LocationID = (result.fdLocationID.HasValue ? result.fdLocationID.Value : 0),
                                     LocationName = result.fdLocationName,
                                     TotalRange1 = (null != r1 ? (decimal)r1.fdTotalR1 : (decimal).00),
                                     PercentageRange1 = (null != r1 && null != totalRecords ? (((decimal)r1.fdTotalR1 * (decimal)100.00) / (decimal)totalRecords.fdTotal) : (decimal).00),
                                     TotalRange2 = (null != r2 ? (decimal)r2.fdTotalR2 : (decimal).00),
                                     PercentageRange2 = (null != r2 && null != totalRecords ? (((decimal)r2.fdTotalR2 * (decimal)100.00) / (decimal)totalRecords.fdTotal) : (decimal).00),
                                     TotalRange3 = (null != r3 ? (decimal)r3.fdTotalR3 : (decimal).00),
                                     PercentageRange3 = (null != r3 && null != totalRecords ? (((decimal)r3.fdTotalR3 * (decimal)100.00) / (decimal)totalRecords.fdTotal) : (decimal).00),
                                     TotalRange4 = (null != r4 ? (decimal)r4.fdTotalR4 : (decimal).00),
                                     PercentageRange4 = (null != r4 && null != totalRecords ? (((decimal)r4.fdTotalR4 * (decimal)100.00) / (decimal)totalRecords.fdTotal) : (decimal).00),
                                     TotalRange5 = (null != r5 ? (decimal)r5.fdTotalR5 : (decimal).00),
                                     PercentageRange5 = (null != r5 && null != totalRecords ? (((decimal)r5.fdTotalR5 * (decimal)100.00) / (decimal)totalRecords.fdTotal) : (decimal).00),
                                     Total = (null != totalRecords ? (decimal)totalRecords.fdTotal : (decimal).00),
                                     TotalPercentage = (decimal)100.00,
                                     TotalRange6 = (null != r6 ? (decimal)r6.fdTotalR6 : (decimal).00)
                                 }
                                 );
                // Output rows keep the first-occurrence order of the distinct partner/location
                // rows. ToList runs the deferred query here, while the context is still open.
                return reportData.ToList(); 
            }
        }
    }
}

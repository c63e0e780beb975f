/*
 * Builds a per EDI partner and location report that counts how many rows returned by the trip
 * start / trip complete stored procedure fall into each of six fdDiff bands, with each band's
 * share of that pair's total. The procedure runs once, its rows are loaded into memory, and every
 * grouping and join below works over that in-memory list. Distinct partner/location rows drive
 * left outer joins to the total count and to each band's count, so a pair with no rows in a band
 * gets zero rather than being dropped.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Melsabex.RALDERIA.EltaVik.BIFVSReports.Entity;
using Melsabex.RALDERIA.EltaVik.BIFVSReports.EntityDataModel;

// ReSharper disable InconsistentNaming

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public partial class TdMEDIReports
    {

        /// <summary>
        /// Returns one TMexTSTCTransmissionReport per distinct partner ID, name, location ID and
        /// location name found for the date range; an empty procedure result gives an empty list.
        /// </summary>
        public static List<TMexTSTCTransmissionReport> GetTMexTripStartTransmissionData(DateTime beginDate, DateTime endDate)
        {
            // Declared outside the using block, but only read inside it.
            List<spTMexTripStartTripCompleteReportTS_Result> data;
            // The context is needed only for the single procedure call below; everything after
            // that reads the materialized list.
            using (var context = new BIFVSReportsEntities())
            {
                // ToList runs the procedure once, so the seven queries built from data below do
                // not re-execute it.
                data = context.spTMexTripStartTripCompleteReportTS(beginDate, endDate).ToList();

                // Distinct runs over all four fields while the counts group on ID and location
                // only, so one ID and location pair seen with two different names yields two
                // report rows carrying the same counts.
                var PartnerSet = data.Select(t => new
                {
                    t.fdEDIPartnerID,
                    t.fdName,
                    t.fdLocationID,
                    t.fdLocationName
                }).Distinct();

                //Get Total Records
                var joinedTotals = data.GroupBy(t => new { t.fdEDIPartnerID, t.fdLocationID }).Select(grp => new { grp.Key.fdEDIPartnerID, grp.Key.fdLocationID, fdTotal = grp.Count() });

                //Range1
                var joinedRange1 = data.Where(t => t.fdDiff < .25M).GroupBy(t => new { t.fdEDIPartnerID, t.fdLocationID }).Select(grp => new { grp.Key.fdEDIPartnerID, grp.Key.fdLocationID, fdTotalR1 = grp.Count() });


                //Range2
                var joinedRange2 = data.Where(t => t.fdDiff >= .25M && t.fdDiff <= .5M).GroupBy(t => new { t.fdEDIPartnerID, t.fdLocationID }).Select(grp => new { grp.Key.fdEDIPartnerID, grp.Key.fdLocationID, fdTotalR2 = grp.Count() });

                //Range3
                var joinedRange3 = data.Where(t => t.fdDiff >= .5M && t.fdDiff <= 1).GroupBy(t => new { t.fdEDIPartnerID, t.fdLocationID }).Select(grp => new { grp.Key.fdEDIPartnerID, grp.Key.fdLocationID, fdTotalR3 = grp.Count() });

                //Range4
                var joinedRange4 = data.Where(t => t.fdDiff > 1).GroupBy(t => new { t.fdEDIPartnerID, t.fdLocationID }).Select(grp => new { grp.Key.fdEDIPartnerID, grp.Key.fdLocationID, fdTotalR4 = grp.Count() });

                //Range5
                var joinedRange5 = data.Where(t => t.fdDiff >= 1.00M).GroupBy(t => new { t.fdEDIPartnerID, t.fdLocationID }).Select(grp => new { grp.Key.fdEDIPartnerID, grp.Key.fdLocationID, fdTotalR5 = grp.Count() });

                //Range6
                var joinedRange6 = data.Where(t => t.fdDiff > .25M).GroupBy(t => new { t.fdEDIPartnerID, t.fdLocationID }).Select(grp => new { grp.Key.fdEDIPartnerID, grp.Key.fdLocationID, fdTotalR6 = grp.Count() });

                //Combine
                var result = from p in PartnerSet
                             join t in joinedTotals
                             on new { EdiPartner = p.fdEDIPartnerID, Location = p.fdLocationID } equals
                                new { EdiPartner = t.fdEDIPartnerID, Location = t.fdLocationID }
                             into partnerJoin
                             from pt in partnerJoin.DefaultIfEmpty()
                             join r1 in joinedRange1
                             on new { EdiPartner = p.fdEDIPartnerID, Location = p.fdLocationID } equals
                                new { EdiPartner = r1.fdEDIPartnerID, Location = r1.fdLocationID }
                             into joinedRange1Group
                             from r1 in joinedRange1Group.DefaultIfEmpty()
                             join r2 in joinedRange2
                             on new { EdiPartner = p.fdEDIPartnerID, Location = p.fdLocationID } equals
                                new { EdiPartner = r2.fdEDIPartnerID, Location = r2.fdLocationID }
                             into joinedRange2Group
                             from r2 in joinedRange2Group.DefaultIfEmpty()
                             join r3 in joinedRange3
                             on new { EdiPartner = p.fdEDIPartnerID, Location = p.fdLocationID } equals
                                new { EdiPartner = r3.fdEDIPartnerID, Location = r3.fdLocationID }
                             into joinedRange3Group
                             from r3 in joinedRange3Group.DefaultIfEmpty()
                             join r4 in joinedRange4
                             on new { EdiPartner = p.fdEDIPartnerID, Location = p.fdLocationID } equals
                                new { EdiPartner = r4.fdEDIPartnerID, Location = r4.fdLocationID }
                             into joinedRange4Group
                             from r4 in joinedRange4Group.DefaultIfEmpty()
                             join r5 in joinedRange5
                             on new { EdiPartner = p.fdEDIPartnerID, Location = p.fdLocationID } equals
                                new { EdiPartner = r5.fdEDIPartnerID, Location = r5.fdLocationID }
                             into joinedRange5Group
                             from r5 in joinedRange5Group.DefaultIfEmpty()
                             join r6 in joinedRange6
                             on new { EdiPartner = p.fdEDIPartnerID, Location = p.fdLocationID } equals
                                new { EdiPartner = r6.fdEDIPartnerID, Location = r6.fdLocationID }
                             into joinedRange6Group
                             from r6 in joinedRange6Group.DefaultIfEmpty()
                             select new TMexTSTCTransmissionReport()
                             {
                                 // Value throws InvalidOperationException when a row's
                                 // fdEDIPartnerID is null, while a null location ID becomes 0.
                                 // Each Total and Percentage field is zero when its join found no
                                 // group. Percentages are that band's count times 100 divided by
                                 // the pair's total, so 2 rows under 0.25 out of 8 gives
                                 // PercentageRange1 25. The bands overlap rather than partition:
                                 // 0.5 counts in both band 2 and band 3; 1 counts in band 3 and
                                 // band 5; anything above 1 counts in band 4, band 5 and band 6.
                                 // The band percentages can therefore sum past 100, although
                                 // TotalPercentage is fixed at 100. Band 6 has a count but no
                                 // percentage.
                                 PartnerID = p.fdEDIPartnerID.Value,
                                 PartnerName = p.fdName,
                                 LocationID = p.fdLocationID ?? 0,
                                 LocationName = p.fdLocationName,
                                 TotalRange1 = r1 == null ? 0.00M : r1.fdTotalR1,
                                 PercentageRange1 = r1 == null || pt == null ? 0.00M : ((decimal)r1.fdTotalR1 * 100.00M) / pt.fdTotal,
                                 TotalRange2 = r2 == null ? 0.00M : r2.fdTotalR2,
                                 PercentageRange2 = r2 == null || pt == null ? 0.00M : ((decimal)r2.fdTotalR2 * 100.00M) / pt.fdTotal,
                                 TotalRange3 = r3 == null ? 0.00M : r3.fdTotalR3,
                                 PercentageRange3 = r3 == null || pt == null ? 0.00M : ((decimal)r3.fdTotalR3 * 100.00M) / pt.fdTotal,
                                 TotalRange4 = r4 == null ? 0.00M : r4.fdTotalR4,
                                 PercentageRange4 = r4 == null || pt == null ? 0.00M : ((decimal)r4.fdTotalR4 * 100.00M) / pt.fdTotal,
                                 TotalRange5 = r5 == null ? 0.00M : r5.fdTotalR5,
                                 PercentageRange5 = r5 == null || pt == null ? 0.00M : ((decimal)r5.fdTotalR5 * 100.00M) / pt.fdTotal,
                                 Total = pt == null ? 0.00M : pt.fdTotal,
                                 TotalPercentage = 100.00M,
                                 TotalRange6 = r6 == null ? 0.00M : r6.fdTotalR6,
                             };

                // ToList evaluates the joins here, inside the using block. Every source is the
                // in-memory list, so the query makes no further use of the context.
                return result.ToList();

            }
        }
    }
}

/*
 * Builds dealer portal report results from stored procedures. ReportUsage reads hit counts per
 * user and dealer code, then joins them in memory to the security manager's user list to add each
 * user's name. ETAReport returns the ETA report rows as the procedure produces them.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.SecurityManager.EntityDataModel;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    /// <summary>
    /// fdUserID, fdHitCount and fdDealerCode are internal fields, so code outside this assembly
    /// sees only UserName.
    /// </summary>
    public class DealerPortalReportUsage
    {
        internal int fdUserID;
        internal int fdHitCount;
        internal string fdDealerCode;

        public string UserName { get; internal set; }
    }

    public class DealerPortal
    {

        public static List<DealerPortalReportUsage> ReportUsage(int reportID, DateTime startRange, DateTime endRange, int? userID)
        {
            List<DealerPortalReportUsage> tResults;

            using (var db = new RALDERIAEntities())
            {
                var report = db.routeReports_spDealerPortalReportUsageFetch(reportID,startRange,endRange,userID).ToList();
                using (var dbUser = new SecurityManagerEntities())
                {
                    var users = dbUser.GetAllUsers(false).ToList();


                    // This is an inner join on user ID, so report rows whose user is missing from
                    // GetAllUsers(false) are dropped, and a user listed twice yields duplicate
                    // rows. fdHitCount.Value throws if a row's count is null.
                    tResults = report.Join(users, a => a.fdUserID, b => b.UserId, (a, b) => new DealerPortalReportUsage()
                    {
                        UserName = b.Name,
                        fdUserID = b.UserId,
                        fdHitCount = a.fdHitCount.Value,
                        fdDealerCode = a.fdDealerCode
                    }).ToList();
                }
            }
            return tResults;
        }

        public static List<routeReports_spETAReport_Result> ETAReport(int customerID, DateTime startRange, DateTime endRange, int userID, int skeletonTypeID, string routeRegionID)
        {
            List<routeReports_spETAReport_Result> tResults;

            using (var db = new RALDERIAEntities())
            {
                // The arguments follow the procedure's order, not this method's, so customerID is
                // passed fourth here.
                tResults = db.routeReports_spETAReport(startRange, endRange, userID, customerID, skeletonTypeID, routeRegionID).ToList();
            }
            return tResults;
        }
    }
}

/*
 * Runs reporting stored procedures over a date range and returns their rows as lists; each call
 * opens and disposes its own context.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Data.SqlClient;
using Melsabex.Enterprise.ECM.EntityDataModel;
using Melsabex.Enterprise.ECM.Entity;

namespace Melsabex.Enterprise.ECM.BO
{
    public class Reports
    {
        public static List<report_spFileUploadSummary_Result> UploadSummaryReport(DateTime start, DateTime end)
        {
            using (ECMEntities dc = new ECMEntities())
            {
                // ToList materializes the rows before the context is disposed, so callers get a
                // usable list.
                return dc.report_spFileUploadSummary(start, end).ToList();
            }
        }
        
        public static List<report_spWebFileUploadUsageByUserSummary_Result> WebUserUploadReport(int applicationID, DateTime start, DateTime end)
        {
            using (ECMEntities dc = new ECMEntities())
            {
                return dc.report_spWebFileUploadUsageByUserSummary(applicationID, start, end).ToList() ;
            }
        }
    }

}

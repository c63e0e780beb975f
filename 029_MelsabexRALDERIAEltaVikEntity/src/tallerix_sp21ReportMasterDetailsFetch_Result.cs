/*
 * Holds one report master row: active flag, report and inspection IDs, off-load company, rail car,
 * dates, sign-off names and comment texts.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class tallerix_sp21ReportMasterDetailsFetch_Result
    {
        public bool fdActive { get; set; }
        public string fdDamageReportLocation { get; set; }
        public Nullable<int> fd21ReportID { get; set; }
        public Nullable<int> fdInspectionID { get; set; }
        public string fdInspectorName { get; set; }
        public string fdLiabilityStatement { get; set; }
        public Nullable<int> fdLocationOffLoadCompanyID { get; set; }
        public string fdLocationOffLoadCompany { get; set; }
        public string fdPIctureComments { get; set; }
        public string fdRailCar { get; set; }
        /// <summary>
        /// The report date and both sign-off dates are nullable, so a row can come back with any of
        /// them null.
        /// </summary>
        public Nullable<System.DateTime> fdReportDate { get; set; }
        public Nullable<System.DateTime> fdSignOffDate { get; set; }
        public string fdSignOffName { get; set; }
        public string fdTDSIComments { get; set; }
        /// <summary>
        /// UnloadDate is a string, not a DateTime like the other dates, so any parsing is left to
        /// the reader.
        /// </summary>
        public string UnloadDate { get; set; }
        public string fdMelsabexComments { get; set; }
        public Nullable<System.DateTime> fdMelsabexSignOffDate { get; set; }
        public string fdMelsabexSignOffName { get; set; }
    }
}

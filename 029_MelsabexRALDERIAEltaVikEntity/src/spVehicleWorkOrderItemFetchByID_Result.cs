/*
 * Describes one work order item for a vehicle: IDs, a cancelled flag, work and QC dates, names,
 * site, hours, comments and a reading.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spVehicleWorkOrderItemFetchByID_Result
    {
        public int fdVehicleID { get; set; }
        public Nullable<int> fdLocationID { get; set; }
        public Nullable<int> fdBatchID { get; set; }
        public int fdAddRemoveActionID { get; set; }
        public bool fdCancelled { get; set; }
        public Nullable<System.DateTime> fdBeginWorkDate { get; set; }
        public Nullable<System.DateTime> fdEndWorkDate { get; set; }
        public string fdInstallerName { get; set; }
        public string fdQCName { get; set; }
        public Nullable<System.DateTime> fdQCDate { get; set; }
        public string fdWorkSite { get; set; }
        /// <summary>
        /// Hours and reading use decimal, so fractional values keep exact base-ten precision
        /// instead of binary floating point.
        /// </summary>
        public Nullable<decimal> fdActualWorkHours { get; set; }
        public string fdComments { get; set; }
        public Nullable<decimal> fdReading { get; set; }
    }
}

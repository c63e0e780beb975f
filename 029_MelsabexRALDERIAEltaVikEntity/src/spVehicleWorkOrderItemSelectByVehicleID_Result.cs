/*
 * Exposes only a nullable QC date for each row.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spVehicleWorkOrderItemSelectByVehicleID_Result
    {
        public Nullable<System.DateTime> fdQCDate { get; set; }
    }
}

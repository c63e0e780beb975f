/*
 * Reports one nullable flag, fdDeleted, which may be true, false or null.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class dbo_spVehicleWorkOrderDelete_Result
    {
        public Nullable<bool> fdDeleted { get; set; }
    }
}

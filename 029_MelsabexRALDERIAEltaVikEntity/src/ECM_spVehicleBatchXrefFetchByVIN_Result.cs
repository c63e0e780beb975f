/*
 * Carries a single integer batch identifier as a settable property.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class ECM_spVehicleBatchXrefFetchByVIN_Result
    {
        public int fdBatchID { get; set; }
    }
}

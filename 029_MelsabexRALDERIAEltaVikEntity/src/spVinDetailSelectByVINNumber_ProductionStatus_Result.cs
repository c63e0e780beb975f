namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spVinDetailSelectByVINNumber_ProductionStatus_Result
    {
    }
}

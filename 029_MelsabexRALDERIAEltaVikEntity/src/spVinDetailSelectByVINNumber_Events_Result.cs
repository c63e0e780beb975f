namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spVinDetailSelectByVINNumber_Events_Result
    {
    }
}

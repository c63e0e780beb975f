namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spVesselByCarrierByLocation_Result
    {
    }
}

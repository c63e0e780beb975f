namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spCarrierSelectSelectedByLocation_Result
    {
    }
}

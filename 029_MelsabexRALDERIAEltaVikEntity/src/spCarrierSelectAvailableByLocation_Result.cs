namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spCarrierSelectAvailableByLocation_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spCarrierLocationFetchByCarrier_Result
    {
    }
}

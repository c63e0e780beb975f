namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spCarrierVesselLookup_Result
    {
    }
}

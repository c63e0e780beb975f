namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spVoyageByVesselID_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spVesselVoyageSelectByVesselVoyageID_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class repuve_spVesselVoyageSelect_Result
    {
    }
}

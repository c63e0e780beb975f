namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class repuve_spVesselSelect_Result
    {
    }
}

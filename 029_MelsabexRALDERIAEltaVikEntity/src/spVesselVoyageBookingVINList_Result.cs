namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spVesselVoyageBookingVINList_Result
    {
    }
}

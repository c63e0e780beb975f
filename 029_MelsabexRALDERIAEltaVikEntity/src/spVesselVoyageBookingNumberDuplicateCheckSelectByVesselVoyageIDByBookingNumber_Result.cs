namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spVesselVoyageBookingNumberDuplicateCheckSelectByVesselVoyageIDByBookingNumber_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spDriveawayEventsFetchByVehicleID_Result
    {
    }
}

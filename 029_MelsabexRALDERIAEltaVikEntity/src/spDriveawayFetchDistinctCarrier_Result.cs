namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spDriveawayFetchDistinctCarrier_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spDriveawayDestinationsFetch_Result
    {
    }
}

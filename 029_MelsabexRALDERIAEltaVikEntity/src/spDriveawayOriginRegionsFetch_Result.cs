namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spDriveawayOriginRegionsFetch_Result
    {
    }
}

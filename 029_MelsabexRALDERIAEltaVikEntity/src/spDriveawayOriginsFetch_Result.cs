namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spDriveawayOriginsFetch_Result
    {
    }
}

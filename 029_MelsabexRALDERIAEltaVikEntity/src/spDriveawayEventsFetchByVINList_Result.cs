namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spDriveawayEventsFetchByVINList_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spAnnouncementViewFetchByUserPermissions_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spAnnouncementFetchByUserPermissions_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spAnnouncementEditFetchByUserPermissions_Result
    {
    }
}

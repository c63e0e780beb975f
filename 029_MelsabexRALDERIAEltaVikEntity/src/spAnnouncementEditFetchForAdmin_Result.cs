namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spAnnouncementEditFetchForAdmin_Result
    {
    }
}

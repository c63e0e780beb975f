namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLoadHistoryByUserID_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationSearchAllByLocationNameByUserID_Result
    {
    }
}

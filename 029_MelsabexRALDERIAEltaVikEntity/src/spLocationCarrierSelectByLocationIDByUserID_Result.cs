namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationCarrierSelectByLocationIDByUserID_Result
    {
    }
}

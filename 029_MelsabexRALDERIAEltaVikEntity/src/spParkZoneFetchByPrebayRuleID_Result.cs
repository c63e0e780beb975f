namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spParkZoneFetchByPrebayRuleID_Result
    {
    }
}

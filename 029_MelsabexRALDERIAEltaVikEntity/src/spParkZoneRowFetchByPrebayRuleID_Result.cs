namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spParkZoneRowFetchByPrebayRuleID_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spParkZoneRowFetchByPrebayRuleGroupID_Result
    {
    }
}

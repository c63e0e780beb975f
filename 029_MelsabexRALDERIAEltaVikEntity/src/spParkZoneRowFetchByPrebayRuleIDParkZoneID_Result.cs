namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spParkZoneRowFetchByPrebayRuleIDParkZoneID_Result
    {
    }
}

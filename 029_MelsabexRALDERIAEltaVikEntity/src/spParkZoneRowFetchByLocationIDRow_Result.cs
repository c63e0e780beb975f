namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spParkZoneRowFetchByLocationIDRow_Result
    {
    }
}

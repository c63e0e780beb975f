namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spEventFetchAll_Result
    {
    }
}

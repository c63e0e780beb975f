namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spPrebayMonitor_DuplicateBayPriorities_Result
    {
    }
}

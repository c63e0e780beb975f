namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spPODStatusReport_Result
    {
    }
}

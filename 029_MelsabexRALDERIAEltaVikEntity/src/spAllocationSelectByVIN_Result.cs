namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spAllocationSelectByVIN_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spNextDestinationLocationSelectByLocationID_Result
    {
    }
}

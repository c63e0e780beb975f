namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spIntermediateLocationSelectByManufacturer_Result
    {
    }
}

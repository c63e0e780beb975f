namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spManufacturerModelFetchAll_Result
    {
    }
}

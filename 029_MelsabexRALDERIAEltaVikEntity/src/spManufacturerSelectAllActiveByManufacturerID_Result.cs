namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spManufacturerSelectAllActiveByManufacturerID_Result
    {
    }
}

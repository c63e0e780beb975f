namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class repuve_spTagInventoryByVehicles_Result
    {
    }
}

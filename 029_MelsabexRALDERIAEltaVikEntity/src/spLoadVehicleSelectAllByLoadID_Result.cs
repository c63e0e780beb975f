namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLoadVehicleSelectAllByLoadID_Result
    {
    }
}

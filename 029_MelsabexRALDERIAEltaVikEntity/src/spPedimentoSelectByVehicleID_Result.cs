namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spPedimentoSelectByVehicleID_Result
    {
    }
}

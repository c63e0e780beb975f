namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spEquipmentSelectByTransportationMode_Result
    {
    }
}

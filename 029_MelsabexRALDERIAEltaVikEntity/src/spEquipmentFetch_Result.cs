namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spEquipmentFetch_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spVehicleUserHasPrivilege_Result
    {
    }
}

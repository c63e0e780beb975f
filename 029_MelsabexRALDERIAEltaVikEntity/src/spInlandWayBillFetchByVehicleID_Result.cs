namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spInlandWayBillFetchByVehicleID_Result
    {
    }
}

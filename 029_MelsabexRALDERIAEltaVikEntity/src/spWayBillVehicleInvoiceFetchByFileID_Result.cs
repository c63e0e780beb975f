namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spWayBillVehicleInvoiceFetchByFileID_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spWayBillVehicleInvoiceBulkInsert_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spAccountingTransportationBillRateSelectByBillRateID_Result
    {
    }
}

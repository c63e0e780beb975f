namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spAccountingTransportationBillRateBatchTypeFetchAll_Result
    {
    }
}

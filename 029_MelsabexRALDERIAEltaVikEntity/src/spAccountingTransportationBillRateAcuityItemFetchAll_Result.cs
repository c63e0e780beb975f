namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spAccountingTransportationBillRateAcuityItemFetchAll_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spAccountingTransportationBillRateSelectByOriginLocIDByDestLocIDByUserID_Result
    {
    }
}

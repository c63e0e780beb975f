namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spCalvodexStorageBillingDataSelect_Result
    {
    }
}

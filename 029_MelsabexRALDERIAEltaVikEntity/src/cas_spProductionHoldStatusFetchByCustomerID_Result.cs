namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class cas_spProductionHoldStatusFetchByCustomerID_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spEstimatedDealerDelivery_Result
    {
    }
}

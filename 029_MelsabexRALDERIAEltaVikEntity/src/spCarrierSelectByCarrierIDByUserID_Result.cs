namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spCarrierSelectByCarrierIDByUserID_Result
    {
    }
}

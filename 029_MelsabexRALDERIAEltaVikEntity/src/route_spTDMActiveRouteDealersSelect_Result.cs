namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class route_spTDMActiveRouteDealersSelect_Result
    {
    }
}

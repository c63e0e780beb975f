namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class cas_spProductionHoldStatusFetchByID_Result
    {
    }
}

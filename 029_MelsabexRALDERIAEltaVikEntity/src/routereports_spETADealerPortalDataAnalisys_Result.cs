namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class routereports_spETADealerPortalDataAnalisys_Result
    {
    }
}

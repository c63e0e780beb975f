namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class dvo_spICMSGetAssemblyComponentIDsFromPartnerCustomer_Result
    {
    }
}

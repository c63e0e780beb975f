namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class railLoading_spFetchANSI404N1Data_Result
    {
    }
}

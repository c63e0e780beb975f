namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class SCA_spRPTAPLLBillableTransportationTransaction_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spVINModelFetchByCustomerID_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spVINModelGroupNameFetchAllByCustomerID_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationSearchByCustomerIDList_Result
    {
    }
}

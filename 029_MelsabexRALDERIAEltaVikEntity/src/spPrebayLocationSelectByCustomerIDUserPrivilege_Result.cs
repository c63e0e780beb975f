namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spPrebayLocationSelectByCustomerIDUserPrivilege_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationAccessorizationSelectByUserPrivilegeCustomer_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationSelectByCustomerIDUserPrivilegeFilterConditionForFinder_Result
    {
    }
}

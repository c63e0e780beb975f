namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class cas_spReworkCompanyFetchAllByCustomerID_Result
    {
    }
}

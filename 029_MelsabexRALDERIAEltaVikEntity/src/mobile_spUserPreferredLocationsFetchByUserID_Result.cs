namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class mobile_spUserPreferredLocationsFetchByUserID_Result
    {
    }
}

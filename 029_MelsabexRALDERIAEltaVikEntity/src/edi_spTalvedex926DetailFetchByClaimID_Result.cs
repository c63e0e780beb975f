namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class edi_spTalvedex926DetailFetchByClaimID_Result
    {
    }
}

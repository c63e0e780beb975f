namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spManualASNUserFileFetchUnprocessedByUserID_Result
    {
    }
}

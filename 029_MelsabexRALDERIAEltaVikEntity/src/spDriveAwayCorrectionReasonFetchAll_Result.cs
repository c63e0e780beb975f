namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spDriveAwayCorrectionReasonFetchAll_Result
    {
    }
}

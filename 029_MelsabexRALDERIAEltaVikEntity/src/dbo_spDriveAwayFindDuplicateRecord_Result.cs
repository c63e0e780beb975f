namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class dbo_spDriveAwayFindDuplicateRecord_Result
    {
    }
}

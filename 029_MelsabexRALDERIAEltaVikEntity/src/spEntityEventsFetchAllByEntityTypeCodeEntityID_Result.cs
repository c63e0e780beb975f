namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spEntityEventsFetchAllByEntityTypeCodeEntityID_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spEntityEventFieldsFetchByEntityEventID_Result
    {
    }
}

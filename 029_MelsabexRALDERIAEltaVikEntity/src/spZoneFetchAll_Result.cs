namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spZoneFetchAll_Result
    {
    }
}

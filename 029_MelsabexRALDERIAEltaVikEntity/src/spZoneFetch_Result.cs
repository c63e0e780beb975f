namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spZoneFetch_Result
    {
    }
}

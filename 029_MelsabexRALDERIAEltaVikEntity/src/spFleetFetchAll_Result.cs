namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spFleetFetchAll_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationSearchbyManufacturer_Result
    {
    }
}

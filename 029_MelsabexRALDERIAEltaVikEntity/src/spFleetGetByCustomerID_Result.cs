namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spFleetGetByCustomerID_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationTypeGetLocationType_Result
    {
    }
}

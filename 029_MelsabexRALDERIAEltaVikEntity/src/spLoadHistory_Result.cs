namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLoadHistory_Result
    {
    }
}

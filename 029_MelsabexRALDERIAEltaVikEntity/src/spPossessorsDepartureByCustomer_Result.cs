namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spPossessorsDepartureByCustomer_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLoadRailSelectByTransportationName1DepartureDate_Result
    {
    }
}

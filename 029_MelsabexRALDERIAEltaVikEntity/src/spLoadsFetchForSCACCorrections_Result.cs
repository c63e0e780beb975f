namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLoadsFetchForSCACCorrections_Result
    {
    }
}

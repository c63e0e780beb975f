namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spCountryLookupSelectAll_Result
    {
    }
}

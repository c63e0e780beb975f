namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spCurrencyFetchAll_Result
    {
    }
}

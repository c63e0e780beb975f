namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spDriverRegistrationFetchActiveByLocationID_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class dvo_spICMSGetUndispatchedCommands_Result
    {
    }
}

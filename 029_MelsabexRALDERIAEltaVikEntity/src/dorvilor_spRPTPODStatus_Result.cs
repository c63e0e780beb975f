namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class dorvilor_spRPTPODStatus_Result
    {
    }
}

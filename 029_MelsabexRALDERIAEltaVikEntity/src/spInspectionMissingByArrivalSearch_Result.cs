namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spInspectionMissingByArrivalSearch_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class edi_spBelviriaBillableLoadVehicleFetchUnprocessedRows_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class RFID_spStatusSelectAll_Result
    {
    }
}

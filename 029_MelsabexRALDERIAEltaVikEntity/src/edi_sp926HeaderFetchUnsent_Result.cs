namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class edi_sp926HeaderFetchUnsent_Result
    {
    }
}

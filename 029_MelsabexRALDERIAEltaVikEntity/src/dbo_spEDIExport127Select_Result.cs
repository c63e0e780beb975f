namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class dbo_spEDIExport127Select_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spEDIExport510Select_Result
    {
    }
}

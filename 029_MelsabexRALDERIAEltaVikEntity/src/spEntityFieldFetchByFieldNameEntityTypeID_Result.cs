namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spEntityFieldFetchByFieldNameEntityTypeID_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLoadSelectByPossessorID_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spCarrierSelectByUserIDComboItemByFilter_Result
    {
    }
}

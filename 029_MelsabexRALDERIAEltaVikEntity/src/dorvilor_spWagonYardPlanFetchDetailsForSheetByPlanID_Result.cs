namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class dorvilor_spWagonYardPlanFetchDetailsForSheetByPlanID_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class prebay_spVisualizerLocationRowPrefixFetchByLocationID_Result
    {
    }
}

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class dvo_spDVOLocationFetchByLocationID_Result
    {
    }
}

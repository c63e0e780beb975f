namespace Melsabex.Enterprise.ECM.Entity
{
    using System;
    
    public partial class spFileSourceDetailsFetchByID_Result
    {
    }
}

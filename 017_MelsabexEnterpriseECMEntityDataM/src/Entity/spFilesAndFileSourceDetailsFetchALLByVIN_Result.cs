namespace Melsabex.Enterprise.ECM.Entity
{
    using System;
    
    public partial class spFilesAndFileSourceDetailsFetchALLByVIN_Result
    {
    }
}

namespace Melsabex.Enterprise.ECM.Entity
{
    using System;
    
    public partial class spDocumentTypeFetchAll_Result
    {
    }
}

namespace Melsabex.Enterprise.ECM.Entity
{
    using System;
    
    public partial class spDocumentTypeFetchByApplicationID_Result
    {
    }
}

namespace Melsabex.Enterprise.ECM.Entity
{
    using System;
    
    public partial class spDocumentTypeFetchByApplicationIDUserPrivileges_Result
    {
    }
}

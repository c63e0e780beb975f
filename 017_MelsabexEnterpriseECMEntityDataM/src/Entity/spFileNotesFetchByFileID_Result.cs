namespace Melsabex.Enterprise.ECM.Entity
{
    using System;
    
    public partial class spFileNotesFetchByFileID_Result
    {
    }
}

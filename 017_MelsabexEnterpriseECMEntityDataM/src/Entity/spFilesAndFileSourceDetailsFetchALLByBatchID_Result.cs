/*
 * A partial class whose one declared property is a settable string, null until assigned.
 */
namespace Melsabex.Enterprise.ECM.Entity
{
    using System;
    
    public partial class spFilesAndFileSourceDetailsFetchALLByBatchID_Result
    {
        public string fdFileName { get; set; }
    }
}

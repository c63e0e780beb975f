/*
 * A partial class whose one declared property is a settable int that reads 0 when unset.
 */
namespace Melsabex.Enterprise.ECM.Entity
{
    using System;
    
    public partial class spBatchFetchByVIN_Result
    {
        public int fdBatchID { get; set; }
    }
}

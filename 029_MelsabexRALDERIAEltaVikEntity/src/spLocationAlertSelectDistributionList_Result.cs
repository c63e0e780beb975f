/*
 * Holds one string that the class neither splits nor checks; it is null until set.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationAlertSelectDistributionList_Result
    {
        public string DistributionList { get; set; }
    }
}

/*
 * Plain data holder that links three IDs, all plain ints that read 0 when unset.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spLocationCarrierSelectByCarrierLocationID_Result
    {
        public int fdCarrierLocationID { get; set; }
        public int fdCarrierID { get; set; }
        public int fdLocationID { get; set; }
    }
}

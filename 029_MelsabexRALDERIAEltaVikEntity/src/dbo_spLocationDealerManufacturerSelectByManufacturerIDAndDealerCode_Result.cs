/*
 * Holds one integer, fdLocationID; when unset it reads as zero, not null.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class dbo_spLocationDealerManufacturerSelectByManufacturerIDAndDealerCode_Result
    {
        public int fdLocationID { get; set; }
    }
}

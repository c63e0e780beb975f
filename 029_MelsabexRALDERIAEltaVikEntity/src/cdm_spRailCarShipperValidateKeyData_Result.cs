/*
 * One validation finding: the VIN, its route code and an error reason, all strings.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class cdm_spRailCarShipperValidateKeyData_Result
    {
        public string fdWholeVIN { get; set; }
        public string fdErrorReason { get; set; }
        public string fdRouteCode { get; set; }
    }
}

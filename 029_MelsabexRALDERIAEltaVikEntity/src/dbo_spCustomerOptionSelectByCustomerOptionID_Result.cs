/*
 * Option row: customer option and manufacturer IDs, option code and description, all settable.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class dbo_spCustomerOptionSelectByCustomerOptionID_Result
    {
        public int fdCustomerOptionID { get; set; }
        public int fdManufacturerID { get; set; }
        public string fdOptionCode { get; set; }
        public string fdDescription { get; set; }
    }
}

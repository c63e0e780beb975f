/*
 * Has the same property names and types as the customer-and-privilege manufacturer result, but the
 * two classes are separate types.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spManufacturerSelectByID_Result
    {
        public int fdManufacturerID { get; set; }
        public string fdManufacturerName { get; set; }
        public Nullable<int> fdPrivilegeID { get; set; }
        public bool fdActive { get; set; }
        public Nullable<int> fdIDMCompanyID { get; set; }
    }
}

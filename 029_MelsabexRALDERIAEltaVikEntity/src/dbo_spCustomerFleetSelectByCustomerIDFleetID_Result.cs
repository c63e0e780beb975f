/*
 * Customer fleet row linking customer and fleet IDs, with a description, an EDI code and a
 * processing type string.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class dbo_spCustomerFleetSelectByCustomerIDFleetID_Result
    {
        public int fdCustomerFleetID { get; set; }
        public int fdFleetID { get; set; }
        public string fdDescription { get; set; }
        /// <summary>
        /// Nullable; the only optional ID in this row.
        /// </summary>
        public Nullable<int> fdPrivilegeID { get; set; }
        public int fdCustomerID { get; set; }
        public string fdEDICode { get; set; }
        public string fdCustomerFleetProcessingType { get; set; }
    }
}

/*
 * Holds one rake row as settable properties: id, number, default carrier, customer, creation date
 * and active-state change details.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spRakeFetchAll_Result
    {
        public int fdRakeID { get; set; }
        public string fdRakeNumber { get; set; }
        public Nullable<int> fdDefaultCarrierID { get; set; }
        public int fdCustomerID { get; set; }
        public string fdCustomerName { get; set; }
        public System.DateTime fdCreateDate { get; set; }
        /// <summary>
        /// fdActive defaults to false when unset, while the user and date of its last change are
        /// nullable and read null.
        /// </summary>
        public bool fdActive { get; set; }
        public Nullable<int> fdActiveChangedUserID { get; set; }
        public Nullable<System.DateTime> fdDateActiveChanged { get; set; }
    }
}

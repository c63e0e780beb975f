/*
 * Holds a rake's number, customer, optional default carrier, creation date and active flag, plus
 * optional details of when and by whom the active state changed.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class railLoading_spRakeFetchByID_Result
    {
        public string fdRakeNumber { get; set; }
        public Nullable<int> fdDefaultCarrierID { get; set; }
        public int fdCustomerID { get; set; }
        public System.DateTime fdCreateDate { get; set; }
        public bool fdActive { get; set; }
        public Nullable<System.DateTime> fdDateActiveChanged { get; set; }
        public Nullable<int> fdActiveChangedUserID { get; set; }
    }
}

/*
 * Plain data holder for one customer's fields, all settable with no checks; every non-string
 * member is nullable, so a new instance holds null in every member.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spCustomerSelectByCustomerID_Result
    {
        public string fdCustomerName { get; set; }
        public string fdCustomerCode { get; set; }
        public Nullable<System.DateTime> fdCreateDate { get; set; }
        public string fdDescription { get; set; }
        /// <summary>
        /// Three-state flag: code that tests fdActive == true treats null the same as false.
        /// </summary>
        public Nullable<bool> fdActive { get; set; }
        public Nullable<int> fdPrivilegeID { get; set; }
        public string fdAcuityCustomerNumber { get; set; }
        public Nullable<int> fdCreateUserId { get; set; }
        public Nullable<System.DateTime> fdEndEffectiveDate { get; set; }
        public Nullable<int> fdEndUserId { get; set; }
    }
}

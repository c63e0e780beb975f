/*
 * Holds a location and a customer with their names, plus lock state: a nullable flag, the locking
 * user's ID and the lock date.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class dorvilor_spWagonYardPlanFetchByID_Result
    {
        public int fdLocationID { get; set; }
        public string fdLocationName { get; set; }
        public Nullable<bool> fdLocked { get; set; }
        public Nullable<int> fdLockedByUserID { get; set; }
        public Nullable<System.DateTime> fdLockedDate { get; set; }
        public string fdCustomerName { get; set; }
        public int fdCustomerID { get; set; }
    }
}

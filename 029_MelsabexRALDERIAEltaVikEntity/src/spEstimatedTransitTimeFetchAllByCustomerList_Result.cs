namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spEstimatedTransitTimeFetchAllByCustomerList_Result
    {
        public Nullable<int> fdUserID { get; set; }
        public Nullable<int> fdModifiedLastByUserID { get; set; }
    }
}

/*
 * Plain data holder with the same twelve members as spEstimatedLocationDwellTimesFetchByID_Result
 * in a different order; every member is nullable or a string, so a new instance is all null.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spEstimatedLocationDwellTimesFetchByCustomerIDLocationID_Result
    {
        public Nullable<int> fdUserID { get; set; }
        public Nullable<int> fdModifiedLastByUserID { get; set; }
        public Nullable<int> fdEndEffectiveDateUserID { get; set; }
        public Nullable<int> fdEstimatedLocationDwellTimeID { get; set; }
        public string fdComment { get; set; }
        public Nullable<System.DateTime> fdCreateDate { get; set; }
        public Nullable<int> fdCustomerID { get; set; }
        /// <summary>
        /// Decimal days keep fractions exactly, so 1.5 stays 1.5; arithmetic with a null operand
        /// yields null.
        /// </summary>
        public Nullable<decimal> fdDaysEstimatedDwell { get; set; }
        public Nullable<System.DateTime> fdEndEffectiveDate { get; set; }
        public Nullable<int> fdLocationID { get; set; }
        public Nullable<int> fdManufacturerModelID { get; set; }
        public Nullable<System.DateTime> fdModifyDate { get; set; }
    }
}

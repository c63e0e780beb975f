/*
 * Plain data holder for one driver row with no logic.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spDriverFetchByID_Result
    {
        public string fdFirstName { get; set; }
        public string fdLastName { get; set; }
        /// <summary>
        /// Nullable, while fdActive below is a plain bool that reads false when unset.
        /// </summary>
        public Nullable<bool> fdIsSupervisor { get; set; }
        public Nullable<int> fdUserID { get; set; }
        public bool fdActive { get; set; }
        public string fdDriverCode { get; set; }
    }
}

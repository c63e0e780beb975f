/*
 * Holds a wagon's rake ID, rail car number, loading position, equipment ID, creation date and a
 * deck count that may be null.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class railLoading_spRakeWagonFetchByID_Result
    {
        public int fdRakeID { get; set; }
        public System.DateTime fdCreateDate { get; set; }
        public string fdRailCarNumber { get; set; }
        public int fdLoadingPosition { get; set; }
        public Nullable<int> fdDeckCount { get; set; }
        public int fdEquipmentID { get; set; }
    }
}

/*
 * Holds a wagon's car number, position, IDs and deck count, which here is non-nullable, unlike in
 * railLoading_spRakeWagonFetchByID_Result.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class railLoading_spRakeWagonFetchByRakeID_Result
    {
        public string fdRailCarNumber { get; set; }
        public int fdLoadingPosition { get; set; }
        public int fdDeckCount { get; set; }
        public int fdRakeWagonID { get; set; }
        public int fdEquipmentID { get; set; }
    }
}

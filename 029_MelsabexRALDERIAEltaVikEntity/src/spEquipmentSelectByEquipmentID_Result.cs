/*
 * Plain data holder for one equipment row; fdTransportationModeID may be null, while fdEquipmentID
 * reads 0 when unset.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spEquipmentSelectByEquipmentID_Result
    {
        public int fdEquipmentID { get; set; }
        public string fdName { get; set; }
        public string fdDescription { get; set; }
        public Nullable<int> fdTransportationModeID { get; set; }
    }
}

/*
 * Holds one rail load row for display as plain auto-properties with no behavior. Every ID and
 * total is a non-nullable int that reads 0 until set, and CreateDate reads DateTime.MinValue. The
 * class does not compute TotalAvailability from TotalCapacity or from anything else.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    public class RailLoading_RailLoad_Display
    {
        #region Public Properties

        public int ID { get; set; }
        public int RailStringOriginLocationID { get; set; }
        public string OriginLocationName { get; set; }
        public DateTime CreateDate { get; set; }
        public int CreatedByUserID { get; set; }
        public int StringLoadingPosition { get; set; }
        public string RailCarIdentifier { get; set; }
        public int RailStringID { get; set; }
        public int DestinationLocationID { get; set; }
        public int LoadID { get; set; }
        public int TotalAvailability { get; set; }
        public int TotalCapacity { get; set; }
        public string EquipmentDescription { get; set; }
        public string DestinationLocationName { get; set; }

        #endregion

    }
}

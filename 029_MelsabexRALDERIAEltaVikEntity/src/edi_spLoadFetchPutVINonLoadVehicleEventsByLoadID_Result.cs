/*
 * Pairs a nullable vehicle ID with a nullable put-VIN-on-load event value.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class edi_spLoadFetchPutVINonLoadVehicleEventsByLoadID_Result
    {
        public Nullable<int> fdVehicleID { get; set; }
        public Nullable<int> fdPutVINonLoadEvent { get; set; }
    }
}

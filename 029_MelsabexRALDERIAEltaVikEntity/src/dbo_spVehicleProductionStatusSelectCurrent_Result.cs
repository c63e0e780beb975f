/*
 * Holds a production status code, an optional date, a record ID and event source identifiers.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class dbo_spVehicleProductionStatusSelectCurrent_Result
    {
        public Nullable<System.DateTime> fdProductionStatusDate { get; set; }
        public string fdProductionStatusCode { get; set; }
        public int fdVehicleProductionStatusID { get; set; }
        /// <summary>
        /// May be null, unlike fdEventSourceID below.
        /// </summary>
        public Nullable<int> fdEventSourceRecordID { get; set; }
        public int fdEventSourceID { get; set; }
    }
}

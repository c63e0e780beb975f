/*
 * Plain data carrier for one vehicle event: which event occurred, its shift and work date, who
 * recorded it, which source record raised it, and where the vehicle was. Callers set and read the
 * properties directly, since the type has no behavior of its own.
 */
using System;
using System.Data.SqlClient;
using Dapper;
using Melsabex.RALDERIA.EltaVik.BO;
using Melsabex.Data;
using System.Dynamic;
using Melsabex.RALDERIA.DA;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    [Serializable]
    public class VehicleEventLogItem
    {
        #region properties

        public EnumEvent EventID { get; set; }
        public int UserID { get; set; }
        public int Shift { get; set; }
        public DateTime WorkDate { get; set; }
        public string Operator { get; set; }
        public string Driver { get; set; }
        public int EventSourceRecordID { get; set; }
        public DateTime EventDate { get; set; }
        public int EventSourceID { get; set; }
        public string Comment { get; set; }
        public int LocationID { get; set; }
        public int VehicleID { get; set; }
        public string VIN { get; set; }
        /// <summary>
        /// Coordinates are held as text, so no numeric parsing or range check happens here.
        /// </summary>
        public string Latitude { get; set; }
        public string Longitude { get; set; }

        #endregion
    }
}

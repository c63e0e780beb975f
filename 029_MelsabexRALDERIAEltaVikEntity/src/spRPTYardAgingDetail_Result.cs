/*
 * Holds one vehicle's yard-aging row as public auto-properties with no behavior.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spRPTYardAgingDetail_Result.cs
    /// </summary>
    public class spRPTYardAgingDetail_Result
    {
        #region Properties

        public string fdWholeVIN
        {
            get;
            set;
        }
        public string fdVINModel
        {
            get;
            set;
        }
        public string fdLocationName
        {
            get;
            set;
        }
        public string fdStatus
        {
            get;
            set;
        }
        /// <summary>
        /// Nullable, so a missing day count is null rather than 0; a vehicle with a count of 0 can
        /// be told apart from one with no count at all.
        /// </summary>
        public int? fdDaysInYard
        {
            get;
            set;
        }
        /// <summary>
        /// Non-nullable, so an unset arrival reads DateTime.MinValue.
        /// </summary>
        public DateTime fdArrivalDate
        {
            get;
            set;
        }
        public string fdManufacturerName
        {
            get;
            set;
        }
        #endregion
    }
}

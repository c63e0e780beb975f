/*
 * Holds one vehicle row for the yard-aging summary as public auto-properties with no behavior. It
 * has the same shape as the detail row, except that it names the model with fdVINModelName and has
 * no manufacturer field.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spRPTYardAgingSummary_Result.cs
    /// </summary>
    public class spRPTYardAgingSummary_Result
    {
        #region Properties

        public string fdWholeVIN
        {
            get;
            set;
        }
        public string fdVINModelName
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
        public int? fdDaysInYard
        {
            get;
            set;
        }
        /// <summary>
        /// Non-nullable, so an unset value reads DateTime.MinValue.
        /// </summary>
        public DateTime fdArrivalDate
        {
            get;
            set;
        }
        #endregion
    }
}

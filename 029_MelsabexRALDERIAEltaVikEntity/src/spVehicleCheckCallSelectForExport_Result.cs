/*
 * Holds one check-call row as public auto-properties with no behavior. It carries the VIN, the
 * check-call date, location text, a revised ETA, remarks and a manufacturer id.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spVehicleCheckCallSelectForExport_Result.cs
    /// </summary>
    public class spVehicleCheckCallSelectForExport_Result
    {
        #region Properties

        public int fdVehicleCheckCallID
        {
            get;
            set;
        }
        public string fdWholeVIN
        {
            get;
            set;
        }
        /// <summary>
        /// Non-nullable, so it always holds a value and reads DateTime.MinValue when unset, while
        /// fdLoadingDate and fdRevisedETA may be null.
        /// </summary>
        public DateTime fdCheckCallDate
        {
            get;
            set;
        }
        public string fdSecondMileCarrier
        {
            get;
            set;
        }
        public System.Nullable<DateTime> fdLoadingDate
        {
            get;
            set;
        }
        public string fdCurrentCityName
        {
            get;
            set;
        }
        public string fdExactLocationText
        {
            get;
            set;
        }
        public System.Nullable<DateTime> fdRevisedETA
        {
            get;
            set;
        }
        public string fdRemarks
        {
            get;
            set;
        }
        /// <summary>
        /// A plain int that defaults to 0 when unset.
        /// </summary>
        public int fdManufacturerID
        {
            get;
            set;
        }
        #endregion
    }
}

/*
 * Holds one hold-code period for a VIN as public auto-properties with no behavior. It has
 * requestor, code and description text both for when the hold took effect and for when it ended.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spVehicleHoldCodeFetchHistoryByVIN_Result.cs
    /// </summary>
    public class spVehicleHoldCodeFetchHistoryByVIN_Result
    {
        #region Properties

        public string fdWholeVIN
        {
            get;
            set;
        }
        public string fdHoldCode
        {
            get;
            set;
        }
        public DateTime fdStartDate
        {
            get;
            set;
        }
        /// <summary>
        /// Non-nullable like fdStartDate, so this type cannot mark an end date as absent; an unset
        /// value reads DateTime.MinValue, and nothing checks that it falls after fdStartDate.
        /// </summary>
        public DateTime fdEndDate
        {
            get;
            set;
        }
        public string fdEffectiveRequestor
        {
            get;
            set;
        }
        public string fdEffectiveRequestCode
        {
            get;
            set;
        }
        public string fdEffectiveDescription
        {
            get;
            set;
        }
        public string fdTerminateRequestor
        {
            get;
            set;
        }
        public string fdTerminateRequestCode
        {
            get;
            set;
        }
        public string fdTerminateDescription
        {
            get;
            set;
        }
        #endregion
    }
}

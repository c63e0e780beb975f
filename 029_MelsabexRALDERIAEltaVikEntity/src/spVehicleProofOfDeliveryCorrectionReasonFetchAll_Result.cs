/*
 * Holds one proof-of-delivery correction reason as public auto-properties with no behavior, with
 * an active flag, a disable date and a create date.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spVehicleProofOfDeliveryCorrectionReasonFetchAll_Result.cs
    /// </summary>
    public class spVehicleProofOfDeliveryCorrectionReasonFetchAll_Result
    {
        #region Properties

        public int fdVehicleProofOfDeliveryCorrectionReasonID
        {
            get;
            set;
        }
        public string fdReason
        {
            get;
            set;
        }
        public bool fdActive
        {
            get;
            set;
        }
        /// <summary>
        /// Nullable and independent of fdActive, so nothing here stops an active reason from also
        /// having a disable date.
        /// </summary>
        public System.Nullable<DateTime> fdDateDisabled
        {
            get;
            set;
        }
        public DateTime fdCreateDate
        {
            get;
            set;
        }
        #endregion
    }
}

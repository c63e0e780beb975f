/*
 * Holds one proof-of-delivery event row for a VIN as public auto-properties with no behavior. It
 * joins origin and destination, event and create dates, carrier, operator, driver, signature, scan
 * date and recipient.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spVehicleProofOfDeliveryEventsFetchByVINList_Result.cs
    /// </summary>
    public class spVehicleProofOfDeliveryEventsFetchByVINList_Result
    {
        #region Properties

        public int fdVehicleProofOfDeliveryID
        {
            get;
            set;
        }
        /// <summary>
        /// fdOrigin and fdDestination are text, while the matching location ids are nullable ints;
        /// a name may be present with a null id, or the other way round.
        /// </summary>
        public string fdOrigin
        {
            get;
            set;
        }
        public System.Nullable<int> fdOriginLocationID
        {
            get;
            set;
        }
        public string fdDestination
        {
            get;
            set;
        }
        public System.Nullable<int> fdDestinationLocationID
        {
            get;
            set;
        }
        public DateTime fdEventDate
        {
            get;
            set;
        }
        public DateTime fdCreateDate
        {
            get;
            set;
        }
        public string fdCarrierName
        {
            get;
            set;
        }
        public string fdSCAC
        {
            get;
            set;
        }
        public System.Nullable<int> fdCarrierID
        {
            get;
            set;
        }
        public int fdVehicleEventID
        {
            get;
            set;
        }
        public string fdOperator
        {
            get;
            set;
        }
        public string fdDriver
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
        /// A byte array is a reference type, so changes made to the returned array show through
        /// this property too.
        /// </summary>
        public byte[] fdSignature
        {
            get;
            set;
        }
        public System.Nullable<int> fdCasperSourceID
        {
            get;
            set;
        }
        /// <summary>
        /// Nullable, unlike fdEventDate and fdCreateDate, which read DateTime.MinValue when unset.
        /// </summary>
        public System.Nullable<DateTime> fdScanDate
        {
            get;
            set;
        }
        public string fdRecipientName
        {
            get;
            set;
        }
        #endregion
    }
}

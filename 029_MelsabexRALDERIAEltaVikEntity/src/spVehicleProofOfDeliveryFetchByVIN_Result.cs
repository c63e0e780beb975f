/*
 * Holds one proof-of-delivery row as public auto-properties with no behavior. Its field names and
 * types are the same as those of spVehicleProofOfDeliveryFetchByID_Result, yet the two are
 * unrelated types, so neither can be passed where the other is expected.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spVehicleProofOfDeliveryFetchByVIN_Result.cs
    /// </summary>
    public class spVehicleProofOfDeliveryFetchByVIN_Result
    {
        #region Properties

        /// <summary>
        /// A plain int that defaults to 0.
        /// </summary>
        public int fdVehicleProofOfDeliveryID
        {
            get;
            set;
        }
        public int fdVehicleID
        {
            get;
            set;
        }
        public string fdWholeVIN
        {
            get;
            set;
        }
        public int fdVehicleEventID
        {
            get;
            set;
        }
        /// <summary>
        /// A byte array is a reference type, so edits to the returned bytes show through this
        /// property.
        /// </summary>
        public byte[] fdSignature
        {
            get;
            set;
        }
        public string fdRecipientName
        {
            get;
            set;
        }
        public System.Nullable<int> fdLocationID
        {
            get;
            set;
        }
        public System.Nullable<int> fdDestinationLocationID
        {
            get;
            set;
        }
        /// <summary>
        /// Nullable, like the three location ids, so a row may name a carrier by fdSCAC while this
        /// id is null.
        /// </summary>
        public System.Nullable<int> fdCarrierID
        {
            get;
            set;
        }
        public string fdSCAC
        {
            get;
            set;
        }
        public System.Nullable<DateTime> fdScanDate
        {
            get;
            set;
        }
        /// <summary>
        /// Spelled fdcreatedate in lower case, so code that relies on exact names must use it as it
        /// stands.
        /// </summary>
        public System.Nullable<DateTime> fdcreatedate
        {
            get;
            set;
        }
        public System.Nullable<int> fdOriginLocationID
        {
            get;
            set;
        }
        public string fdOriginLocationName
        {
            get;
            set;
        }
        public string fdDestinationLocationName
        {
            get;
            set;
        }
        public string fdOriginSPLC
        {
            get;
            set;
        }
        public string fdDestinationSPLC
        {
            get;
            set;
        }
        public System.Nullable<int> fdCasperSourceID
        {
            get;
            set;
        }
        public string fdMobileGroupKey
        {
            get;
            set;
        }
        /// <summary>
        /// A plain string, and nothing here checks its format.
        /// </summary>
        public string fdReceiptEmailAddress
        {
            get;
            set;
        }
        #endregion
    }
}

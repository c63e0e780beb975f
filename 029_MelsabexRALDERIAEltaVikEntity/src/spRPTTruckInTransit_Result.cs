/*
 * Carries one in-transit row per instance as a flat set of public auto-properties with no logic,
 * constructor or validation, so whatever fills it decides every value and readers get those values
 * back unchanged. Until they are assigned, reference-typed members are null and value-typed
 * members hold their defaults.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spRPTTruckInTransit_Result.cs
    /// </summary>
    public class spRPTTruckInTransit_Result
    {
        #region Properties

        /// <summary>
        /// Spelled fdWholeVIn, with a lowercase final letter; C# member names are case sensitive,
        /// so code that reads fdWholeVIN from the other classes in this namespace will not compile
        /// against this one.
        /// </summary>
        public string fdWholeVIn
        {
            get;
            set;
        }
        public string fdManufacturerName
        {
            get;
            set;
        }
        public string fdVINModelName
        {
            get;
            set;
        }
        public string fdOrigin
        {
            get;
            set;
        }
        public string fdDestination
        {
            get;
            set;
        }
        public string fdModeIdentifier
        {
            get;
            set;
        }

        public string fdTransportationName1
        {
            get;
            set;
        }

        /// <summary>
        /// A plain int, so it cannot hold null: an unassigned instance reports load 0, which cannot
        /// be told apart from a real load 0.
        /// </summary>
        public int fdLoadID
        {
            get;
            set;
        }

        public string fdCarrierName
        {
            get;
            set;
        }
        public System.Nullable<DateTime> fdActualDepartureDate
        {
            get;
            set;
        }
        public System.Nullable<DateTime> fdActualArrivalDate
        {
            get;
            set;
        }
        public string fdInvoiceNumber
        {
            get;
            set;
        }
        /// <summary>
        /// Held as a string rather than a DateTime, so the caller must do any parsing, comparing or
        /// formatting of the date.
        /// </summary>
        public string fdInvoiceDate
        {
            get;
            set;
        }
        public string fdDealerName
        {
            get;
            set;
        }
        public string fdDealerCode
        {
            get;
            set;
        }
        public string fdDealerCity
        {
            get;
            set;
        }
        public string fdDealerState
        {
            get;
            set;
        }
        public string fdLoadDriver
        {
            get;
            set;
        }
        public string fdCustom1
        {
            get;
            set;
        }
        public string fdCustom2
        {
            get;
            set;
        }
        public string fdAllCheckCallRemarks
        {
            get;
            set;
        }
        public int fdTransportationModeID
        {
            get;
            set;
        }
        public string fdTransportationMode
        {
            get;
            set;
        }
        #endregion
    }
}

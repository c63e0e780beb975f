/*
 * A flat, behavior-free record of one vehicle's current transit state, with dealer, carrier, rake
 * and latest check-call fields. Any code may set or read each property directly, and nothing keeps
 * the values consistent with each other.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spRPTVehicleListForCheckCallMassInsert_Result.cs
    /// </summary>
    public class spRPTVehicleListForCheckCallMassInsert_Result
    {
        #region Properties

        public string fdWholeVIN
        {
            get;
            set;
        }
        /// <summary>
        /// A non-nullable int, so a new instance reports vehicle 0 until it is assigned.
        /// </summary>
        public int fdVehicleID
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
        public string fdDealerCode
        {
            get;
            set;
        }
        public string fdDealerName
        {
            get;
            set;
        }
        public string fdCity
        {
            get;
            set;
        }
        public string fdState
        {
            get;
            set;
        }
        public System.Nullable<DateTime> fdRevisedETA
        {
            get;
            set;
        }
        /// <summary>
        /// Nullable, so a vehicle with no current in-transit load carries null here rather than 0;
        /// fdRailStringID below, by contrast, cannot be null.
        /// </summary>
        public System.Nullable<int> fdCurrentInTransitLoad
        {
            get;
            set;
        }
        public string fdModeIdentifier
        {
            get;
            set;
        }
        public System.Nullable<DateTime> fdActualDepartureDate
        {
            get;
            set;
        }
        public string fdCurrentInTransitOrigin
        {
            get;
            set;
        }
        public string fdCurrentInTransitDestination
        {
            get;
            set;
        }
        /// <summary>
        /// A plain int that defaults to 0, so an unset rail string id cannot be told apart from id
        /// 0.
        /// </summary>
        public int fdRailStringID
        {
            get;
            set;
        }
        public string fdRakeNumber
        {
            get;
            set;
        }
        public string fdCurrentCarrier
        {
            get;
            set;
        }
        public string fdTransportationMode
        {
            get;
            set;
        }
        public System.Nullable<DateTime> fdCheckCallDate
        {
            get;
            set;
        }
        public string fdExactLocationText
        {
            get;
            set;
        }
        /// <summary>
        /// Nullable like fdCheckCallDate and independent of it: a row may carry either date without
        /// the other, and nothing here checks which comes first.
        /// </summary>
        public System.Nullable<DateTime> fdEDIDateSent
        {
            get;
            set;
        }
        #endregion
    }
}

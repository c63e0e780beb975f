/*
 * Holds one vehicle's journey row as a flat record of public auto-properties with no behavior.
 * Most columns fall into groups by prefix, FM, RM and LM, and each group has its own load id and
 * its own departure and arrival dates. Vehicle, dealer, invoice and inspection fields sit beside
 * these groups. Nothing in the code ties the groups together, so a caller reading one group gets
 * no check that another group is filled.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spRPTVINJourneyReportByCustomerIDByManufactuerIDByRakeID_Result.cs
    /// </summary>
    public class spRPTVINJourneyReportByCustomerIDByManufactuerIDByRakeID_Result
    {
        #region Properties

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
        public string fdManufacturerName
        {
            get;
            set;
        }
        public string fdVINModel
        {
            get;
            set;
        }
        public string fdVINModelName
        {
            get;
            set;
        }
        /// <summary>
        /// Nullable, unlike RMLoadID below, so a row can leave the FM group empty; readers must
        /// test HasValue before they use the id.
        /// </summary>
        public System.Nullable<int> FMLoadID
        {
            get;
            set;
        }
        public string FMOrigin
        {
            get;
            set;
        }
        public string FMDestination
        {
            get;
            set;
        }
        public string FMTruckNum
        {
            get;
            set;
        }
        public string FMCarrier
        {
            get;
            set;
        }
        public System.Nullable<DateTime> FMActualDepartureDate
        {
            get;
            set;
        }
        public System.Nullable<DateTime> FMActualArrivalDate
        {
            get;
            set;
        }
        public string FMTruckType
        {
            get;
            set;
        }
        public System.Nullable<int> FMTransportationJobOrder
        {
            get;
            set;
        }
        public string DealerName
        {
            get;
            set;
        }
        public string DealerCode
        {
            get;
            set;
        }
        public string DealerCity
        {
            get;
            set;
        }
        public string DealerState
        {
            get;
            set;
        }
        /// <summary>
        /// A plain int, so an unassigned value reads 0 rather than null; FMLoadID and LMLoadID are
        /// both nullable, so this is the only group that cannot show its load as absent.
        /// </summary>
        public int RMLoadID
        {
            get;
            set;
        }
        public string RMOrigin
        {
            get;
            set;
        }
        public string RMDestination
        {
            get;
            set;
        }
        public string RMModeIdentifier
        {
            get;
            set;
        }
        /// <summary>
        /// Also a non-nullable int that defaults to 0, so an unset position cannot be told apart
        /// from position 0.
        /// </summary>
        public int RMLoadPosition
        {
            get;
            set;
        }
        /// <summary>
        /// A nullable int paired with the string RMRakeNumber below; either one may be set without
        /// the other, because nothing here links them.
        /// </summary>
        public System.Nullable<int> fdRakeID
        {
            get;
            set;
        }
        public string RMRakeNumber
        {
            get;
            set;
        }
        public System.Nullable<int> fdWeightValue
        {
            get;
            set;
        }
        public System.Nullable<DateTime> RMActualDepartureDate
        {
            get;
            set;
        }
        public System.Nullable<DateTime> RMActualArrivalDate
        {
            get;
            set;
        }
        public string RMDeckUnitPosition
        {
            get;
            set;
        }
        public string LMTruckNumber
        {
            get;
            set;
        }
        public System.Nullable<int> LMLoadID
        {
            get;
            set;
        }
        public string LMTruckType
        {
            get;
            set;
        }
        public System.Nullable<int> LMTransportationJobOrderID
        {
            get;
            set;
        }
        public string fdCarrierName
        {
            get;
            set;
        }
        public System.Nullable<DateTime> LMActualDepartureDate
        {
            get;
            set;
        }
        public System.Nullable<DateTime> LMActualArrivalDate
        {
            get;
            set;
        }
        public System.Nullable<DateTime> LMPODDate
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
        /// fdInvoiceDate and InvoiceAmount are strings, not DateTime or decimal, so sums, date
        /// ordering or range checks need parsing first; for example, compared as text "100" sorts
        /// before "20".
        /// </summary>
        public string fdInvoiceDate
        {
            get;
            set;
        }
        public string InvoiceAmount
        {
            get;
            set;
        }
        /// <summary>
        /// A string, not a bool, so the supplied text is kept as it is, and a yes-or-no test must
        /// compare text.
        /// </summary>
        public string AnyDamages
        {
            get;
            set;
        }
        public string InspectionLocation
        {
            get;
            set;
        }
        public string Inspector
        {
            get;
            set;
        }
        /// <summary>
        /// Separate from LMPODDate; both are nullable DateTime, so a row may hold either date, both
        /// or neither.
        /// </summary>
        public System.Nullable<DateTime> LMPODIssueDate
        {
            get;
            set;
        }
        #endregion
    }
}

/*
 * Holds one price row for a vehicle as public auto-properties with no behavior. Money values are
 * nullable decimals, and there is text for the symbol, descriptions, VON, dealer, bill number and
 * unit detail, plus a bill date and a newest-record flag.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spVehiclePriceSelectByVehicleID_Result.cs
    /// </summary>
    public class spVehiclePriceSelectByVehicleID_Result
    {
        #region Properties

        public int fdVehiclePriceID
        {
            get;
            set;
        }
        public int fdVehicleID
        {
            get;
            set;
        }
        public string fdSymbol
        {
            get;
            set;
        }
        public string fdSpanishDescription
        {
            get;
            set;
        }
        public string fdEnglishDescription
        {
            get;
            set;
        }
        /// <summary>
        /// Each amount is a separate nullable decimal, and no field is computed from the others, so
        /// totals such as fdTotalPesos and fdTotalPrice hold whatever was assigned, even if the
        /// parts do not add up to them.
        /// </summary>
        public System.Nullable<decimal> fdBasicUnit
        {
            get;
            set;
        }
        public System.Nullable<decimal> fdCargo
        {
            get;
            set;
        }
        public System.Nullable<decimal> fdTotalPesos
        {
            get;
            set;
        }
        public string fdVON
        {
            get;
            set;
        }
        public string fdDealer
        {
            get;
            set;
        }
        public System.Nullable<decimal> fdOptions
        {
            get;
            set;
        }
        public System.Nullable<decimal> fdCustoms
        {
            get;
            set;
        }
        public System.Nullable<decimal> fdTotalwoCargoUSA
        {
            get;
            set;
        }
        public string fdBillNumber
        {
            get;
            set;
        }
        public System.Nullable<DateTime> fdBillDate
        {
            get;
            set;
        }
        /// <summary>
        /// A nullable decimal; any currency conversion that uses it happens outside this type.
        /// </summary>
        public System.Nullable<decimal> fdExchangeRate
        {
            get;
            set;
        }
        public System.Nullable<decimal> fdInsurance
        {
            get;
            set;
        }
        public System.Nullable<decimal> fdCargoUSA
        {
            get;
            set;
        }
        public System.Nullable<decimal> fdTotalPrice
        {
            get;
            set;
        }
        public string fdUnitDetail
        {
            get;
            set;
        }
        /// <summary>
        /// Non-nullable, so it reads DateTime.MinValue when unset, while fdBillDate can be null.
        /// </summary>
        public DateTime fdCreateDate
        {
            get;
            set;
        }
        /// <summary>
        /// A plain bool, so an unset instance reads false; nothing here ensures that only one row
        /// per vehicle is marked true.
        /// </summary>
        public bool fdNewestRecord
        {
            get;
            set;
        }
        public System.Nullable<decimal> fdUpfitCost
        {
            get;
            set;
        }
        #endregion
    }
}

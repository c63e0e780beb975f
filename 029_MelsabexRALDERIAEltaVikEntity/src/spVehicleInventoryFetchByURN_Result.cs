/*
 * Holds one vehicle inventory row as public auto-properties with no behavior. It matches
 * spVehicleInventoryFetchByVIN_Result field for field, except that it has no fdWholeVIN.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spVehicleInventoryFetchByURN_Result.cs
    /// </summary>
    public class spVehicleInventoryFetchByURN_Result
    {
        #region Properties

        public int fdVehicleInventoryID
        {
            get;
            set;
        }
        public int fdVehicleID
        {
            get;
            set;
        }
        public string fdUnitID
        {
            get;
            set;
        }
        public string fdURN
        {
            get;
            set;
        }
        public string fdSON
        {
            get;
            set;
        }
        /// <summary>
        /// A nullable decimal, so a missing price is null rather than 0, and decimal keeps money
        /// amounts exact.
        /// </summary>
        public System.Nullable<decimal> fdPricing
        {
            get;
            set;
        }
        public System.Nullable<DateTime> fdCreateDate
        {
            get;
            set;
        }
        #endregion
    }
}

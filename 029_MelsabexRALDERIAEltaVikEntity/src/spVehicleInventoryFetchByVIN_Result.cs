/*
 * Holds one vehicle inventory row, including the VIN, as public auto-properties with no behavior.
 * It and the URN row share no base type, so code cannot treat one as the other without copying
 * values.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spVehicleInventoryFetchByVIN_Result.cs
    /// </summary>
    public class spVehicleInventoryFetchByVIN_Result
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
        public string fdWholeVIN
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
        /// A nullable decimal, so callers must handle null before doing any arithmetic.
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

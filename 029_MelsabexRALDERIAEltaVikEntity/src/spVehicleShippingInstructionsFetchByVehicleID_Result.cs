/*
 * Holds one shipping-instruction row for a vehicle as public auto-properties with no behavior:
 * driver name, exception code, destination states, creator and create date.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spVehicleShippingInstructionsFetchByVehicleID_Result.cs
    /// </summary>
    public class spVehicleShippingInstructionsFetchByVehicleID_Result
    {
        #region Properties

        public string fdDriverName
        {
            get;
            set;
        }
        public string fdPreferredModeExceptionCode
        {
            get;
            set;
        }
        /// <summary>
        /// A single string, so if it lists several states, the reader must do any splitting.
        /// </summary>
        public string fdDestinationStates
        {
            get;
            set;
        }
        public DateTime fdCreateDate
        {
            get;
            set;
        }
        /// <summary>
        /// Non-nullable like the two ids below, so each reads 0 when unset.
        /// </summary>
        public int fdCreatedByUserID
        {
            get;
            set;
        }
        public int fdVehicleShippingInstructionsID
        {
            get;
            set;
        }
        public int fdVehicleID
        {
            get;
            set;
        }
        #endregion
    }
}

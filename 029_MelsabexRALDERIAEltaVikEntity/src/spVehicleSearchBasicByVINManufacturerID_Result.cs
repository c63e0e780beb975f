/*
 * Holds a vehicle id, VIN, plant and model name as public auto-properties with no behavior.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spVehicleSearchBasicByVINManufacturerID_Result.cs
    /// </summary>
    public class spVehicleSearchBasicByVINManufacturerID_Result
    {
        #region Properties

        /// <summary>
        /// A plain int, so an unset instance reads 0.
        /// </summary>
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
        /// <summary>
        /// Text that may be null independently of the VIN.
        /// </summary>
        public string fdVINPlant
        {
            get;
            set;
        }
        public string fdVINModelName
        {
            get;
            set;
        }
        #endregion
    }
}

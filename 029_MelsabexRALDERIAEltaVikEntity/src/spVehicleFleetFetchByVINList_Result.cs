/*
 * Pairs a vehicle id and a VIN with a fleet string as public auto-properties with no behavior.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spVehicleFleetFetchByVINList_Result.cs
    /// </summary>
    public class spVehicleFleetFetchByVINList_Result
    {
        #region Properties

        /// <summary>
        /// A plain int that defaults to 0 until it is assigned.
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
        public string fdFleet
        {
            get;
            set;
        }
        #endregion
    }
}

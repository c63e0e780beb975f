/*
 * Holds a VIN and two route-code strings as public auto-properties; the two codes are separate
 * values, and either may be null.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spVehicleFetchRouteCodes_Result.cs
    /// </summary>
    public class spVehicleFetchRouteCodes_Result
    {
        #region Properties

        public string fdWholeVIN
        {
            get;
            set;
        }
        public string fdManufacturerRouteCode
        {
            get;
            set;
        }
        public string fdManufacturerRouteCode2
        {
            get;
            set;
        }
        #endregion
    }
}

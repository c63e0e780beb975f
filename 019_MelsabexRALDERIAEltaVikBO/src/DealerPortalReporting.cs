using Melsabex.Library;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    /// <summary>
    /// Shape of a vehicle-on-load record: PREBAY, CLASSIC, SINGLE, Inbound or DefaultRail.
    /// </summary>
    public enum LoadVehicleType
    {
        PREBAY,
        CLASSIC,
        SINGLE,
        Inbound,
        DefaultRail
    }

    /// <summary>
    /// Explicit values start at 1, so 0 is not a valid report type.
    /// </summary>
    public enum DealerPortalReportType
    {
        ETASummaryInTransit = 1,
        ETASummaryArrived = 2,
        ETASummaryVIN = 3
    }
}

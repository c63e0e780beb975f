namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    /// <summary>
    /// Event types that re-anchor a vehicle route's estimates (VehicleRoute.UpdateRouteEstimates).
    /// </summary>
    public enum EventTypes
    {
        Arrival = 1
    }

    /// <summary>
    /// Tables named as the source of a logged event.
    /// </summary>
    public enum RALDERIATable
    {
        tbDriveAway = 1
    }

    /// <summary>
    /// Event types of the scanner profiles.
    /// </summary>
    public enum ScanEventTypeEnum
    {
        DriveAway = 58
    }
}

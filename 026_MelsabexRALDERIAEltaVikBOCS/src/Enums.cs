namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    /// <summary>
    /// Tables named as the source of a logged event.
    /// </summary>
    public enum RALDERIATable
    {
        tbDriveAway = 1
    }
}

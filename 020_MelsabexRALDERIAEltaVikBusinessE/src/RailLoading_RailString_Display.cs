/*
 * Holds a single TrackName string as a plain data holder.
 */
namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    public class RailLoading_RailString_Display
    {
        #region Public Properties

        public string TrackName { get; set; }

        #endregion

    }
}

namespace Melsabex.RALDERIA.EltaVik.BO
{
    /// <summary>
    /// Resolves event source names to their IDs.
    /// </summary>
    public class EventSource
    {
        /// <summary>
        /// Gets an EventSourceID given the String representing the event source that called it.
        /// </summary>
        /// <param name="strEventSource">The string representing the Event Source</param>
        /// <returns>int intEventSourceID</returns>
        public int FetchID(string strEventSource)
        {
            // Handled by the shared data layer, not the EltaVik one.
            return Melsabex.RALDERIA.DA.EventSource.FetchID(strEventSource);
        }
    }
}

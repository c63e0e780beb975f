namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    public class Event
    {
        #region Public Properties

        /// <summary>
        /// Nullable, so an event that has not been saved yet can carry no ID.
        /// </summary>
        public int? ID { get; set; }
        public string EventName { get; set; }
        public string Description { get; set; }
        public int EventTypeID { get; set; }
        public bool Active { get; set; }
        #endregion

        /// <summary>
        /// Event IDs of the CdM shipper document events; they continue the event numbering.
        /// </summary>
        public enum CDMEventInstanceTypes
        {
            CreateStandardShippingDocument = 173
        }
    }
}

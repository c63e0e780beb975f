namespace Melsabex.RALDERIA.EltaVik.BO
{
    using System;
    using Melsabex.RALDERIA.EltaVik.DA;

    /// <summary>
    /// Business object for one vehicle's export shipping document, with any pending override loaded
    /// into QueuedChanges.
    /// </summary>
    public class CdMExportShipperDocument
    {
        public Melsabex.RALDERIA.EltaVik.BusinessEntity.CdMExportShipperDocument Properties { get; set; }

        /// <summary>
        /// Null unless the data layer reports a pending overwrite ID above zero for this vehicle.
        /// </summary>
        public CdMExportShipperDocumentOverride QueuedChanges { get; set; }

        /// <summary>
        /// Initializes a new instance of the <see cref="CdMExportShipperDocument"/> class.
        /// </summary>
        public CdMExportShipperDocument()
        {
            Properties = new Melsabex.RALDERIA.EltaVik.BusinessEntity.CdMExportShipperDocument();
        }

        /// <summary>
        /// Initializes a new instance of the <see cref="CdMExportShipperDocument"/> class.
        /// </summary>
        /// <param name="VIN">The VIN.</param>
        public CdMExportShipperDocument(string VIN)
            : this()
        {
            Properties.VIN = VIN;
            Melsabex.RALDERIA.EltaVik.DA.CdMExportShipperDocumentOverride objDA = new Melsabex.RALDERIA.EltaVik.DA.CdMExportShipperDocumentOverride();

            // Properties is filled by the data layer here, so VehicleID is only known after this
            // call and must come before the pending-overwrite lookup.
            objDA.getCurrentExportShipperObjectInfo(Properties.VIN, Properties);

            int queuedID = objDA.getPendingOverwriteID(Properties.VehicleID);

            // Zero or a negative ID means nothing is queued, and QueuedChanges stays null.
            if (queuedID > 0)
            {
                // A null vehicle ID makes the override constructor load by overwrite ID instead of
                // by vehicle.
                QueuedChanges = new CdMExportShipperDocumentOverride(null, queuedID);
            }
        }

        /// <summary>
        /// Fetch All EXSH Overrides in Order Desc.
        /// </summary>
        /// <param name="vehicleID">The vehicle ID.</param>
        /// <returns></returns>
        public static System.Data.IDataReader FetchAllHistory(int vehicleID)
        {
            return Melsabex.RALDERIA.EltaVik.DA.CdMExportShipperDocumentOverride.FetchAllHistory(vehicleID);
        }

        /// <summary>
        /// Retransmits the specified event source ID.
        /// </summary>
        /// <param name="eventSourceID">The event source ID.</param>
        /// <param name="eventSourceRecordID">The event source record ID.</param>
        /// <param name="userID">The user ID.</param>
        /// <exception cref="System.Exception">Vehicle Event creation failed for Retransmit</exception>
        public void Retransmit(int eventSourceID, int eventSourceRecordID, int userID)
        {
            // Logs the retransmission as a vehicle event before the document is resent, so every
            // resend has an event record.
            Melsabex.RALDERIA.EltaVik.BO.VehicleEvent objVE = new Melsabex.RALDERIA.EltaVik.BO.VehicleEvent();
            objVE.Properties.VehicleID = Properties.VehicleID;
            objVE.Properties.EventID = (int)Melsabex.RALDERIA.EltaVik.BusinessEntity.Event.CDMEventInstanceTypes.CreateStandardShippingDocument;
            objVE.Properties.WorkDate = DateTime.Now;
            objVE.Properties.VehicleEventCreateDate = DateTime.Now;
            objVE.Properties.UserID = userID;
            objVE.Properties.EventSourceID = eventSourceID;
            objVE.Properties.EventSourceRecordID = eventSourceRecordID;
            objVE.Properties.Comment = "Manual retransmission from website";
            objVE.Properties.EventDate = DateTime.Now;
            
            objVE.Insert();

            // A zero VehicleEventID after Insert means no row was created; throwing here stops the
            // resend from running without its event record.
            if (objVE.Properties.VehicleEventID == 0)
            {
                throw new System.Exception("Vehicle Event creation failed for Retransmit");
            }

            Melsabex.RALDERIA.EltaVik.DA.CdMExportShipperDocumentOverride objDA = new Melsabex.RALDERIA.EltaVik.DA.CdMExportShipperDocumentOverride();

            // Resends by this document's ExportShippingDocumentID, which must have been loaded
            // first, for example by the VIN constructor.
            objDA.RetransmitEDI(Properties.ExportShippingDocumentID);
        }

        /// <summary>
        /// Creates the shipper on hold.
        /// </summary>
        public void CreateShipperOnHold()
        {
            // The vehicle is looked up again by VIN, so only Properties.VIN needs to be set before
            // calling.
            Vehicle objVeh = new Vehicle(Properties.VIN);
            Melsabex.RALDERIA.EltaVik.DA.CdMExportShipperDocumentOverride objDA = new Melsabex.RALDERIA.EltaVik.DA.CdMExportShipperDocumentOverride();

            objDA.CreateShipperOnHold(objVeh.Properties.VehicleID);

        }
    }

}

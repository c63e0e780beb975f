/*
 * Holds one edited set of export document values for a vehicle, plus who created it and when.
 * MostRecent is a plain flag, and this class does not keep it unique across records.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    public class CdMExportShipperDocumentOverride
    {
        public int VehicleID { get; set; }
        public bool MostRecent { get; set; }
        public int ID { get; set; }
        public string Dealer { get; set; }
        public string HaulawayNumber { get; set; }
        public string PedimentoType { get; set; }
        public string PedimentoNumber { get; set; }
        /// <summary>
        /// A single char, so it reads '\0' when unset and cannot hold the longer strings
        /// CdMExportShipperDocument.TrasportType allows.
        /// </summary>
        public char TrasportType { get; set; }
        public string ApprovalInit { get; set; }
        public string RFC { get; set; }
        public string BrokerCode { get; set; }
        public string DestinationCountryCode { get; set; }
        public DateTime CreateDate { get; set; }
        public int CreatedByUserID { get; set; }
        public string CreatedByUserName { get; set; }
        public string Sticker1 { get; set; }
        public string Sticker2 { get; set; }
        public string Sticker3 { get; set; }
        public string Sticker4 { get; set; }
        public string Sticker5 { get; set; }
    }
}

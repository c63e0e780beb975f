/*
 * Holds every value for one vehicle's export shipping document as auto-properties, with no logic.
 * Amounts are decimal, but ExchangeRate is a string, so any arithmetic with it needs parsing
 * first. Several names match CdMExportShipperDocumentOverride (Dealer, PedimentoType,
 * PedimentoNumber, ApprovalInit, RFC, BrokerCode, Sticker1 to Sticker5). TrasportType differs in
 * type: string here, char there.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    public class CdMExportShipperDocument
    {
        public int VehicleID { get; set; }
        public string VIN { get; set; }
        public string VON { get; set; }
        public string BasicUnit { get; set; }
        /// <summary>
        /// BillDate and PrintDate are not nullable and read DateTime.MinValue when never set.
        /// EDIDateSent is nullable, so null can stand for "not sent".
        /// </summary>
        public DateTime BillDate { get; set; }
        public string BillNumber { get; set; }
        public decimal Cargo { get; set; }
        public decimal CargoUSA { get; set; }
        public decimal CustomsCharges { get; set; }
        public string Dealer { get; set; }
        public string SpanishDescription { get; set; }
        public string EnglishDescription { get; set; }
        /// <summary>
        /// Stored as text, not decimal, unlike the amounts around it. Parsing it is left to the
        /// caller.
        /// </summary>
        public string ExchangeRate { get; set; }
        public string Options { get; set; }
        public string Insurance { get; set; }
        public string Symbol { get; set; }
        public decimal TotalPesos { get; set; }
        public decimal TotalPrice { get; set; }
        public decimal TotalWithoutCargoUSA { get; set; }
        public string UnitDetail { get; set; }
        public string ApprovalInit { get; set; }
        public string BrokerCode { get; set; }
        public string PlantCode { get; set; }
        public string PedimentoType { get; set; }
        public string PedimentoNumber { get; set; }
        public string ManufacturerPlantCode { get; set; }
        public string RFC { get; set; }
        public string DestinationCountry { get; set; }
        /// <summary>
        /// The same name appears on CdMRouteCodeDefinition; the override class uses HaulawayNumber
        /// instead.
        /// </summary>
        public string OriginPortCodeHaulawayNumber { get; set; }
        public string TrasportType { get; set; }
        public string PortCode { get; set; }
        public DateTime PrintDate { get; set; }
        public string KingRoute { get; set; }
        public string ShipperNumber { get; set; }
        public DateTime? EDIDateSent { get; set; }
        public int ExportShippingDocumentID { get; set; }
        public bool OnHold { get; set; }
        public string Sticker1 { get; set; }
        public string Sticker2 { get; set; }
        public string Sticker3 { get; set; }
        public string Sticker4 { get; set; }
        public string Sticker5 { get; set; }
    }
}

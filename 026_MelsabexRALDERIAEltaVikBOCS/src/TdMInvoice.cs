/*
 * Creates invoices for vehicles that lack one, grouped per rail load or per vessel voyage, and
 * releases an invoice once all its vehicles are on it. It also reads ready invoices back for
 * export. Each generator loops over vehicles missing an invoice and, in a scope of its own for
 * each vehicle, either reuses the unsent invoice of the load or voyage or inserts one with the
 * next invoice number. It then attaches the vehicle and logs an event. After the loop it calls the
 * matching release pass, which compares vehicle counts and flags complete invoices. The
 * SelectUnsent*Invoices methods turn each ready export row into one TdMInvoice.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Melsabex.RALDERIA.EltaVik.Common;
using TransactionScope = Melsabex.Transactions.TxScope;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.Entity;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    /// <summary>
    /// Each instance holds one row returned by an export query, combining invoice fields with a
    /// single VIN and that vehicle's dealer details.
    /// </summary>
    public class TdMInvoice
    {
        #region Accessors
        /// <summary>
        /// Rail rows fill TransportationName1 and UnitPosition, while vessel rows fill
        /// VesselVoyageID, Vessel and Voyage instead, so those stay null on the other kind. LoadID
        /// is copied in both.
        /// </summary>
        public int InvoiceID { get; set; }
        public int? LoadID { get; set; }
        public int? VesselVoyageID { get; set; }
        public int InvoiceNumber { get; set; }
        public DateTime InvoiceDate { get; set; }
        public decimal Pricing { get; set; }
        public string VIN { get; set; }
        public string TransportationName1 { get; set; }
        public int DestinationID { get; set; }
        public DateTime ActualDepartureDate { get; set; }
        public string UnitPosition { get; set; }
        public string Year { get; set; }
        public string DealerCode { get; set; }
        public string DealerName { get; set; }
        public string DealerAddress { get; set; }
        public string DealerCity { get; set; }
        public string Vessel { get; set; }
        public string Voyage { get; set; }
        public string DealerState { get; set; }
        public string DistributorCode { get; set; }
        public string Katashiki { get; set; }
        #endregion

        public TdMInvoice()
        {
        }

        /// <summary>
        /// Inserts an invoice header for either a load or a vessel voyage, with the other ID passed
        /// as null, and returns the procedure's int result. The generators treat 0 as a failed
        /// insert. Throws InvalidOperationException if the procedure returns no value.
        /// </summary>
        public static int InsertInvoice(int? loadID, int? vesselVoyageID, int invoiceNumber, DateTime invoiceDate)
        {
            using (var ralderiaEntities = new RALDERIAEntities())
            {
                int? result = ralderiaEntities.tdm_spInvoiceInsert(loadID, vesselVoyageID, invoiceNumber, invoiceDate).FirstOrDefault();
                return result.Value;
            }
        }

        /// <summary>
        /// Returns how many vehicles were attached to invoices in this run, not how many invoices
        /// were created or released. The event source ID is looked up once and reused for every
        /// logged event.
        /// </summary>
        public static int GenerateRailInvoices()
        {
            BO.EventSource eventSource = new BO.EventSource();
            int eventSourceID = eventSource.FetchID(@"EDI-TdM Customs Documents Exporter");
            int vehiclesAdded = 0;

            using (var ralderiaEntities = new RALDERIAEntities())
            {
                // The context opened here only reads the missing list. Each lookup and insert
                // inside the loop opens its own context through the static helpers.
                List<tdm_spVehicleInventorySelectMissingInvoiceRail_Result> missingRail = ralderiaEntities.tdm_spVehicleInventorySelectMissingInvoiceRail().ToList();

                if (missingRail != null && missingRail.Count > 0)
                {
                    foreach (tdm_spVehicleInventorySelectMissingInvoiceRail_Result rail in missingRail)
                    {
                        // A null inventory ID stops the whole run with an exception. Vehicles
                        // already handled keep their completed scopes, the remaining ones are
                        // skipped, and the release pass is not reached.
                        if (rail.fdVehicleInventoryID == null)
                        {
                            throw new Exception(string.Format("Vehicle Inventory Record not found for VehicleID {0}", rail.fdVehicleID.ToString()));
                        }

                        // Each vehicle gets its own scope opened with RequiresNew. Complete is
                        // reached only if the invoice lookup or insert, the vehicle link and the
                        // event log all succeed; any exception above skips it.
                        using (var transaction = new TransactionScope(System.Transactions.TransactionScopeOption.RequiresNew))
                        {
                            int invoiceID = 0;
                            // The code treats 0 as meaning no unsent invoice exists for the load
                            // and creates one. A nonzero ID is reused, so further vehicles of that
                            // load are added to the same invoice.
                            invoiceID = TdMInvoice.SelectUnsentInvoiceByLoadID(rail.fdLoadID);
                            if (invoiceID == 0)
                            {
                                // The next number is fetched just before the insert, inside this
                                // vehicle's scope, and the invoice is stamped with the local clock
                                // time.
                                int nextInvoiceNumber = TdMInvoice.SelectNextInvoiceNumber();
                                invoiceID = TdMInvoice.InsertInvoice(rail.fdLoadID, null, nextInvoiceNumber, DateTime.Now);
                            }

                            // This check also covers an insert that returned 0, which leads to the
                            // "Invoice record could not be created" exception below.
                            if (invoiceID != 0)
                            {
                                // Links the vehicle and its inventory record to the invoice. A 0
                                // result counts as failure and aborts the run. Otherwise the
                                // counter rises and a TdMVehicleInvoiceGenerated event is logged
                                // against the vehicle with the invoice ID.
                                int iResult = TdMInvoice.InsertInvoiceVehicle(invoiceID, rail.fdVehicleInventoryID.Value, rail.fdVehicleID);
                                if (iResult != 0)
                                {
                                    vehiclesAdded++;
                                    int eventLogged = (int)Melsabex.RALDERIA.BO.Vehicle.LogEvent(Melsabex.RALDERIA.DA.EnumEvent.TdMVehicleInvoiceGenerated, rail.fdVehicleID, 0, 0, "", string.Empty, "", "TdM Vehicle Invoice Generated", 0, eventSourceID, invoiceID, DateTime.Now.ToString());
                                }
                                else
                                {
                                    throw new Exception(string.Format("InvoiceVehicle record could not be created VIN {0} on InvoiceID {1}.", rail.fdWholeVIN, invoiceID.ToString()));
                                }
                            }
                            else
                            {
                                throw new Exception(string.Format("Invoice record could not be created for rail load {0}.", rail.fdLoadID.ToString()));
                            }
                            transaction.Complete();

                        }
                    }
                }

            }

            // Runs after the loop even when no vehicles were missing, so invoices completed in
            // earlier runs are still checked for release. Its count of released invoices is not
            // part of the return value.
            ReleaseRailInvoices();

            return vehiclesAdded;
        }

        /// <summary>
        /// Releases each unsent rail invoice whose count of attached vehicles equals the vehicle
        /// count of its load. For example, an invoice holding 3 vehicles for a 5-vehicle load is
        /// skipped and stays unsent until later runs attach the other 2. A release that returns 0
        /// throws and ends the pass.
        /// </summary>
        private static int ReleaseRailInvoices()
        {
            int released = 0;

            using (var ralderiaEntities = new RALDERIAEntities())
            {
                List<tdm_spInvoiceSelectUnsentRail_Result> unsentRail = ralderiaEntities.tdm_spInvoiceSelectUnsentRail().ToList();
                if (unsentRail != null && unsentRail.Count > 0)
                {
                    foreach (tdm_spInvoiceSelectUnsentRail_Result rail in unsentRail)
                    {
                        
                        // .Value throws InvalidOperationException if either count query returns no
                        // value. Both counts are read on the same context that produced the unsent
                        // list.
                        int invoiceVehicleCount = ralderiaEntities.tdm_spInvoiceSelectVehicleCount(rail.fdInvoiceID).FirstOrDefault().Value;
                        int loadVehicleCount = ralderiaEntities.spLoadVehicleCountbyLoadID(rail.fdLoadID).FirstOrDefault().Value;

                        if (invoiceVehicleCount == loadVehicleCount)
                        {
                            int iResult = TdMInvoice.UpdateReleaseEDI(rail.fdInvoiceID);
                            if (iResult != 0)
                            {
                                released++;
                            }
                            else
                            {
                                throw new Exception(string.Format("InvoiceID {0} could not be released.", rail.fdInvoiceID.ToString()));
                            }
                        }
                    }
                }
            }
            return released;
        }

        /// <summary>
        /// Mirrors GenerateRailInvoices but groups vehicles by vessel voyage. The unsent invoice is
        /// looked up by voyage, new invoices carry a null LoadID, and the release pass compares
        /// against the voyage's finalized vehicle count.
        /// </summary>
        public static int GenerateVesselInvoices()
        {
            BO.EventSource eventSource = new BO.EventSource();
            int eventSourceID = eventSource.FetchID(@"EDI-TdM Customs Documents Exporter");
            int vehiclesAdded = 0;

            using (var ralderiaEntities = new RALDERIAEntities())
            {
                List<tdm_spVehicleInventorySelectMissingInvoiceVessel_Result> missingVessel = ralderiaEntities.tdm_spVehicleInventorySelectMissingInvoiceVessel().ToList();

                if (missingVessel != null && missingVessel.Count > 0)
                {
                    foreach (tdm_spVehicleInventorySelectMissingInvoiceVessel_Result vessel in missingVessel)
                    {
                        if (vessel.fdVehicleInventoryID == null)
                        {
                            throw new Exception(string.Format("Vehicle Inventory Record not found for VehicleID {0}", vessel.fdVehicleID.ToString()));
                        }

                        using (var transaction = new TransactionScope(System.Transactions.TransactionScopeOption.RequiresNew))
                        {
                            int invoiceID = 0;
                            invoiceID = TdMInvoice.SelectUnsentInvoiceByVesselVoyageID(vessel.fdVesselVoyageID);

                            if (invoiceID == 0)
                            {
                                int nextInvoiceNumber = TdMInvoice.SelectNextInvoiceNumber();
                                invoiceID = TdMInvoice.InsertInvoice(null, vessel.fdVesselVoyageID, nextInvoiceNumber, DateTime.Now);
                            }

                            if (invoiceID != 0)
                            {
                                int iResult = TdMInvoice.InsertInvoiceVehicle(invoiceID, vessel.fdVehicleInventoryID.Value, vessel.fdVehicleID);
                                if (iResult != 0)
                                {
                                    vehiclesAdded++;
                                    int eventLogged = (int)Melsabex.RALDERIA.BO.Vehicle.LogEvent(Melsabex.RALDERIA.DA.EnumEvent.TdMVehicleInvoiceGenerated, vessel.fdVehicleID, 0, 0, "", string.Empty, "", "TdM Vehicle Invoice Generated", 0, eventSourceID, invoiceID, DateTime.Now.ToString());
                                }
                                else
                                {
                                    throw new Exception(string.Format("InvoiceVehicle record could not be created VIN {0} on InvoiceID {1}.", vessel.fdWholeVIN, invoiceID.ToString()));
                                }
                            }
                            else
                            {
                                throw new Exception(string.Format("Invoice record could not be created for vessel voyage {0}.", vessel.fdVesselVoyageID.ToString()));
                            }
                            transaction.Complete();
                        }
                    }
                }
            }

            ReleaseVesselInvoices();
            return vehiclesAdded;
        }

        /// <summary>
        /// Releases an unsent vessel invoice only when its attached vehicle count equals the number
        /// of finalized vehicles on its voyage. For example, an invoice holding 4 vehicles while 6
        /// are finalized waits for a later run. A failed release throws and ends the pass.
        /// </summary>
        private static int ReleaseVesselInvoices()
        {
            int released = 0;

            using (var ralderiaEntities = new RALDERIAEntities())
            {
                List<tdm_spInvoiceSelectUnsentVessel_Result> unsentVessel = ralderiaEntities.tdm_spInvoiceSelectUnsentVessel().ToList();
                if (unsentVessel != null && unsentVessel.Count > 0)
                {
                    foreach (tdm_spInvoiceSelectUnsentVessel_Result vessel in unsentVessel)
                    {
                        
                        int invoiceVehicleCount = ralderiaEntities.tdm_spInvoiceSelectVehicleCount(vessel.fdInvoiceID).FirstOrDefault().Value;
                        int vesselVoyageFinalizedCount = ralderiaEntities.dbo_spVehicleVesselVoyageFinalizedCountByVesselVoyageID(vessel.fdVesselVoyageID).FirstOrDefault().Value;

                        if (invoiceVehicleCount == vesselVoyageFinalizedCount)
                        {
                            int iResult = TdMInvoice.UpdateReleaseEDI(vessel.fdInvoiceID);
                            if (iResult != 0)
                            {
                                released++;
                            }
                            else
                            {
                                throw new Exception(string.Format("InvoiceID {0} could not be released.", vessel.fdInvoiceID.ToString()));
                            }
                        }
                    }
                }
            }
            return released;
        }

        /// <summary>
        /// Returns the number to stamp on a new invoice and throws InvalidOperationException when
        /// the procedure yields no value. It is called once for each new invoice, and each call
        /// uses its own context.
        /// </summary>
        private static int SelectNextInvoiceNumber()
        {
            using (var ralderiaEntities = new RALDERIAEntities())
            {
                int? result = ralderiaEntities.tdm_spInvoiceSelectNextInvoiceNumber().FirstOrDefault();
                return result.Value;
            }
        }

        /// <summary>
        /// Returns 0 when the load has no unsent invoice, which callers take as the signal to
        /// create one. A null result throws instead of returning 0.
        /// </summary>
        private static int SelectUnsentInvoiceByLoadID(int loadID)
        {
            using (var ralderiaEntities = new RALDERIAEntities())
            {
                int? result = ralderiaEntities.tdm_spInvoiceSelectUnsentByLoadID(loadID).FirstOrDefault();
                return result.Value;
            }
        }

        /// <summary>
        /// Voyage counterpart of SelectUnsentInvoiceByLoadID, with the same rule that 0 means
        /// create and the same throw on a null result.
        /// </summary>
        private static int SelectUnsentInvoiceByVesselVoyageID(int vesselVoyageID)
        {
            using (var ralderiaEntities = new RALDERIAEntities())
            {
                int? result = ralderiaEntities.tdm_spInvoiceSelectUnsentByVesselVoyageID(vesselVoyageID).FirstOrDefault();
                return result.Value;
            }
        }

        /// <summary>
        /// Marks the invoice released. The release passes treat a 0 result as failure and throw.
        /// </summary>
        private static int UpdateReleaseEDI(int invoiceID)
        {
            using (var ralderiaEntities = new RALDERIAEntities())
            {
                int? result = ralderiaEntities.tdm_spInvoiceUpdateReleaseEDI(invoiceID).FirstOrDefault();
                return result.Value;
            }
        }

        /// <summary>
        /// Returns the procedure's int result and throws InvalidOperationException when the
        /// procedure yields no value.
        /// </summary>
        public static int UpdateEDIDateSent(int invoiceID)
        {
            using (var ralderiaEntities = new RALDERIAEntities())
            {
                int? result = ralderiaEntities.tdm_spInvoiceUpdateEDIDateSent(invoiceID).FirstOrDefault();
                return result.Value;
            }
        }

        /// <summary>
        /// Builds one TdMInvoice for each rail row ready for export. An empty result gives an empty
        /// list, never null.
        /// </summary>
        public static List<TdMInvoice> SelectUnsentRailInvoices()
        {
            List<TdMInvoice> lTdmInvoice = new List<TdMInvoice>();

            using (RALDERIAEntities ralderiaEntities = new RALDERIAEntities())
            {
                TdMInvoice oInv = null;
                List<tdm_spInvoiceSelectUnsentRailReadyForExport_Result> result = ralderiaEntities.tdm_spInvoiceSelectUnsentRailReadyForExport().ToList();
                if (result != null && result.Count != 0)
                {
                    foreach (tdm_spInvoiceSelectUnsentRailReadyForExport_Result row in result)
                    {
                        oInv = new TdMInvoice();
                        oInv.InvoiceID = row.fdInvoiceID;
                        oInv.LoadID = row.fdLoadID;
                        oInv.InvoiceNumber = row.fdInvoiceNumber;
                        oInv.InvoiceDate = row.fdInvoiceDate;
                        // Pricing, DestinationID and ActualDepartureDate use .Value, so a row with
                        // any of them null throws InvalidOperationException and no list is
                        // returned. DistributorCode and Katashiki fall back to empty strings
                        // instead.
                        oInv.Pricing = row.fdPricing.Value;
                        oInv.VIN = row.fdWholeVIN;
                        oInv.TransportationName1 = row.fdTransportationName1;
                        oInv.DestinationID = row.fdDestinationID.Value;
                        oInv.ActualDepartureDate = row.fdActualDepartureDate.Value;
                        oInv.UnitPosition = row.fdUnitPosition;
                        oInv.Year = row.fdYear;
                        oInv.DealerCode = row.fdDealerCode;
                        oInv.DealerName = row.fdDealerName;
                        oInv.DealerAddress = row.fdDealerAddress;
                        oInv.DealerCity = row.fdDealerCity;
                        oInv.DealerState = row.fdDealerState;
                        oInv.DistributorCode = row.fdDistributorCode ?? string.Empty;
                        oInv.Katashiki = row.fdKatashiki ?? string.Empty;
                        lTdmInvoice.Add(oInv);
                    }
                }
            }

            return lTdmInvoice;
        }

        /// <summary>
        /// Vessel counterpart of SelectUnsentRailInvoices, returning an empty list when nothing is
        /// ready.
        /// </summary>
        public static List<TdMInvoice> SelectUnsentVesselInvoices()
        {
            List<TdMInvoice> lTdmInvoice = new List<TdMInvoice>();

            using (RALDERIAEntities ralderiaEntities = new RALDERIAEntities())
            {
                TdMInvoice oInv;
                List<tdm_spInvoiceSelectUnsentVesselReadyForExport_Result> result = ralderiaEntities.tdm_spInvoiceSelectUnsentVesselReadyForExport().ToList();
                if (result != null && result.Count != 0)
                {
                    foreach (tdm_spInvoiceSelectUnsentVesselReadyForExport_Result row in result)
                    {
                        oInv = new TdMInvoice();
                        oInv.InvoiceID = row.fdInvoiceID;
                        oInv.LoadID = row.fdLoadID;
                        oInv.InvoiceNumber = row.fdInvoiceNumber;
                        oInv.InvoiceDate = row.fdInvoiceDate;
                        oInv.Pricing = row.fdPricing.Value;
                        oInv.VIN = row.fdWholeVIN;
                        oInv.VesselVoyageID = row.fdVesselVoyageID;
                        oInv.Vessel = row.fdName;
                        oInv.Voyage = row.fdVoyage;
                        // For vessel rows, DestinationID comes from fdLocationID and
                        // ActualDepartureDate from fdScheduledDepartureDate, which throws if null.
                        // Vessel takes the row's fdName.
                        oInv.DestinationID = row.fdLocationID;
                        oInv.ActualDepartureDate = row.fdScheduledDepartureDate.Value;
                        oInv.Year = row.fdYear;
                        oInv.DealerCode = row.fdDealerCode;
                        oInv.DealerName = row.fdDealerName;
                        oInv.DealerAddress = row.fdDealerAddress;
                        oInv.DealerCity = row.fdDealerCity;
                        oInv.DealerState = row.fdDealerState;
                        oInv.DistributorCode = row.fdDistributorCode ?? string.Empty;
                        oInv.Katashiki = row.fdKatashiki ?? string.Empty;
                        lTdmInvoice.Add(oInv);
                    }
                }
            }

            return lTdmInvoice;
        }

        /// <summary>
        /// Returns the procedure's int result. Both generators treat 0 as failure and throw.
        /// </summary>
        public static int InsertInvoiceVehicle(int invoiceID, int vehicleInventoryID, int vehicleID)
        {
            using (var ralderiaEntities = new RALDERIAEntities())
            {
                int? result = ralderiaEntities.tdm_spInvoiceVehicleInsert(invoiceID, vehicleInventoryID, vehicleID).FirstOrDefault();
                return result.Value;
            }
        }

    }
}

/*
 * Validates a pasted list of VINs or haulaway (load) numbers against export shipper documents,
 * then retransmits the documents that pass. checkText or checkTextHaulaway first clears the shared
 * collections and then rebuilds them. Each input line adds result rows to returnedValues and
 * entries to errorList or validatedList, and every passing document is kept in
 * exportShipperDocuments. resend then retransmits exactly those kept documents, each in its own
 * transaction scope, and replaces the result rows with submission outcomes. A check must therefore
 * run before resend, and resend does nothing when the latest check kept no documents.
 */
using System;
using System.Collections.Generic;
using System.Linq;

using Melsabex.RALDERIA.EltaVik.BO;
using Melsabex.Transactions;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    public class CdMExportShipperDocumentBulkUploader
    {
        /// <summary>
        /// One row of the results grid. Haulaway and ShipperNumber are filled only by haulaway
        /// checks and by resend. URL is non-empty only on "No doc created" rows, where it points at
        /// the override page for that vehicle.
        /// </summary>
        [Serializable]
        public struct returnedValue
        {
            public string ShipperNumber;
            public string Haulaway;
            public string VIN;
            public string result;
            public string URL;
        };

        /// <summary>
        /// Holds the rows of the latest check or, after resend, of the latest submission; each of
        /// those clears it first.
        /// </summary>
        private List<returnedValue> returnedValues = new List<returnedValue>();
        private string messages = string.Empty;
        /// <summary>
        /// Input entries (VINs or haulaway numbers) that failed or passed. In haulaway mode a
        /// number is added once per vehicle, so it can repeat and can appear in both lists.
        /// </summary>
        private List<string> errorList = new List<string>();
        private List<string> validatedList = new List<string>();
        /// <summary>
        /// Documents that passed the latest check. resend retransmits exactly these and does not
        /// clear them, so a second resend sends the same documents again.
        /// </summary>
        private List<CdMExportShipperDocument> exportShipperDocuments = new List<CdMExportShipperDocument>();

        public CdMExportShipperDocumentBulkUploader()
        {
        }

        /// <summary>
        /// Lists errors first and then passed entries, one per line, and returns an empty string
        /// when both lists are empty.
        /// </summary>
        public string OutputText
        {
            get
            {
                string output = string.Empty;
                foreach (string s in errorList)
                {
                    output = string.Format("{0}{1}{2}", output, s, Environment.NewLine);
                }
                foreach (string s in validatedList)
                {
                    output = string.Format("{0}{1}{2}", output, s, Environment.NewLine);
                }
                return output;
            }
        }

        public List<string> ErrorList
        {
            get { return errorList; }
        }

        public List<returnedValue> ReturnedValues { get { return returnedValues; } }
        /// <summary>
        /// Trimming removes the trailing space of the "N Ready to be submitted " text built by the
        /// checks.
        /// </summary>
        public string Messages { get { return messages.Trim(); } }

        /// <summary>
        /// Returns the count of non-empty lines, not the number that passed; errorList,
        /// validatedList and returnedValues hold the latest check only.
        /// </summary>
        public int checkText(string vinList)
        {
            try
            {
                // Clearing all four collections first makes a new check replace the previous one,
                // so a later resend only sees documents accepted by this check.
                exportShipperDocuments.Clear();
                returnedValues.Clear();
                errorList.Clear();
                validatedList.Clear();
                // Both "\n" and "\r\n" act as separators and empty entries are dropped, but lines
                // are not trimmed, so a line of spaces is still counted and looked up as given.
                // For example, "V1\r\n\r\nV2\n" gives ["V1","V2"] and a count of 2.
                string[] vins = vinList.Split(new string[] { "\n", "\r\n" }, StringSplitOptions.RemoveEmptyEntries);
                int count = vins.Length;
                parseVins(vins);
                // The message counts kept documents, including held ones accepted with a warning,
                // so it can differ from the return value. For example, three lines with one
                // invalid VIN return 3 and report "2 Ready to be submitted".
                messages = string.Format("{0} Ready to be submitted ", exportShipperDocuments.Count);
                return count;
            }
            catch (Exception ex)
            {
                // Any failure is rethrown as a plain Exception that carries only a method prefix
                // and the inner message.
                throw new Exception(string.Format("Melsabex.RALDERIA.EltaVik.BO.CdMExportShipperDocumentBulkUploader.checkText:  {0}", ex.Message));
            }
        }

        /// <summary>
        /// Each line is taken as a load name. The date range and origin narrow the load lookup, and
        /// the transportation mode is used only to decide whether the rail validation runs.
        /// </summary>
        public int checkTextHaulaway(string haulawayNumberList, DateTime startDepartureDateRange, DateTime endDepartureDateRange, int originLocationID, int transportationModeID)
        {
            try
            {
                exportShipperDocuments.Clear();
                returnedValues.Clear();
                errorList.Clear();
                validatedList.Clear();
                string[] haulawayNumbers = haulawayNumberList.Split(new string[] { "\n", "\r\n" }, StringSplitOptions.RemoveEmptyEntries);
                int count = haulawayNumbers.Length;
                parseHaulaways(haulawayNumbers, startDepartureDateRange, endDepartureDateRange, originLocationID, transportationModeID);
                messages = string.Format("{0} Ready to be submitted ", exportShipperDocuments.Count);
                return count;
            }
            catch (Exception ex)
            {
                throw new Exception(string.Format("Melsabex.RALDERIA.EltaVik.BO.CdMExportShipperDocumentBulkUploader.checkText:  {0}", ex.Message));
            }
        }

        /// <summary>
        /// For each number, resolves the load ID, runs the optional rail validation, then checks
        /// every vehicle on the load with the same rules as parseVins, also recording the haulaway
        /// number and shipper number.
        /// </summary>
        private void parseHaulaways(string[] haulawayNumbers, DateTime startDepartureDateRange, DateTime endDepartureDateRange, int originLocationID, int transportationModeID)
        {
            try
            {
                foreach (string haulawayNumber in haulawayNumbers)
                {
                    int loadID;
                    // A new entity context is created per number and disposed right after the
                    // call. The first ID returned is used, or 0 when there are no rows or the ID
                    // is null, and 0 leads to the no-load row.
                    using (Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities prodDBEntities = new Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities())
                        loadID = prodDBEntities.spLoadFetchByName1DepartureDateRangeOriginID(haulawayNumber, startDepartureDateRange, endDepartureDateRange, originLocationID).FirstOrDefault().GetValueOrDefault(0);
                    if (loadID == 0)//no load
                    {
                        errorList.Add(haulawayNumber);
                        returnedValues.Add(new returnedValue
                        {
                            Haulaway = haulawayNumber,
                            result = "No Load Found with this information. Haulaway number on shipper must match Load Name in order to find the vehicles to process. Check that departure date range, transportation mode will match the load.",
                            URL = ""
                        }
                        );
                    }
                    else
                    {
                        if (transportationModeID == 4)  // RAIL
                        {
                            using (Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities prodDBEntities = new Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities())
                            {
                                // Rail validation rows are recorded, but they do not stop the
                                // load's vehicles from being checked below, so the same number can
                                // end up in both errorList and validatedList.
                                var err_messages = prodDBEntities.cdm_spRailCarShipperValidateKeyData(haulawayNumber, startDepartureDateRange, endDepartureDateRange, originLocationID).ToList();
                                if (err_messages.Count > 0)
                                {
                                    errorList.Add(haulawayNumber);
                                    returnedValues.AddRange(from err in err_messages
                                                            select new returnedValue
                                                            {
                                                                Haulaway = haulawayNumber,
                                                                VIN = err.fdWholeVIN,
                                                                result = "ERROR: " + err.fdErrorReason + "Route Code:" + err.fdRouteCode,
                                                                URL = ""
                                                            });
                                }
                            }
                        }

                        // The load is built from the resolved ID. An empty load yields a single
                        // error row for the number instead of per-vehicle rows.
                        GenericLoad load = new GenericLoad(loadID);
                        if (load.Count == 0)
                        {
                            errorList.Add(haulawayNumber);
                            returnedValues.Add(new returnedValue
                            {
                                Haulaway = haulawayNumber,
                                result = "ERROR: No vehicles on load. Haulaway number on shipper must match Load Name in order to find the vehicles to process.",
                                URL = ""
                            }
                            );
                        }
                        else
                        {
                            foreach (GenericLoadVehicle lv in load)
                            {
                                string vin = lv.innerVehicle.Properties.VIN;
                                // A VehicleID above 0 on the document means a shipper document
                                // exists for this VIN. Otherwise the code falls back to a plain
                                // vehicle lookup.
                                CdMExportShipperDocument exportShipper = new CdMExportShipperDocument(vin);
                                if (exportShipper.Properties.VehicleID > 0)
                                {
                                    if (!exportShipper.Properties.OnHold)
                                    {
                                        // A null EDIDateSent and DateTime.MinValue both count as
                                        // not sent. A sent document that is not held is accepted;
                                        // one that is not sent gets "Already queued".
                                        if (exportShipper.Properties.EDIDateSent != null && exportShipper.Properties.EDIDateSent != DateTime.MinValue)
                                        {
                                            validatedList.Add(haulawayNumber);
                                            exportShipperDocuments.Add(exportShipper);
                                            returnedValues.Add(new returnedValue
                                            {
                                                ShipperNumber = exportShipper.Properties.ShipperNumber,
                                                Haulaway = haulawayNumber,
                                                VIN = vin,
                                                result = "Ready To Submit",
                                                URL = ""
                                            }
                                        );
                                        }
                                        else
                                        {
                                            errorList.Add(haulawayNumber);
                                            returnedValues.Add(new returnedValue
                                            {
                                                ShipperNumber = exportShipper.Properties.ShipperNumber,
                                                Haulaway = haulawayNumber,
                                                VIN = vin,
                                                result = "ERROR: Already queued",
                                                URL = ""
                                            }
                                        );
                                        }
                                    }
                                    else if (exportShipper.Properties.EDIDateSent != null && exportShipper.Properties.EDIDateSent != DateTime.MinValue)
                                    {
                                        // Held documents that were sent are accepted with a
                                        // warning, as in parseVins.
                                        validatedList.Add(haulawayNumber);
                                        // The held-but-sent document is kept, so resend will
                                        // retransmit it along with the documents that are not
                                        // held.
                                        exportShipperDocuments.Add(exportShipper);
                                        returnedValues.Add(new returnedValue
                                        {
                                            ShipperNumber = exportShipper.Properties.ShipperNumber,
                                            Haulaway = haulawayNumber,
                                            VIN = vin,
                                            result = "WARNING: Ready To Submit/On Hold",
                                            URL = ""
                                        }
                                    );
                                    }
                                    else
                                    {
                                        errorList.Add(haulawayNumber);
                                        returnedValues.Add(new returnedValue
                                        {
                                            ShipperNumber = exportShipper.Properties.ShipperNumber,
                                            Haulaway = haulawayNumber,
                                            VIN = vin,
                                            result = "ERROR: Already queued/On Hold",
                                            URL = ""
                                        }
                                    );
                                    }
                                }
                                else
                                {
                                    // When no document exists but the VIN is a known vehicle, the
                                    // error row links to the override page. For example, VIN V1
                                    // with ID 12 gives "...?VIN=V1&VehicleID=12". When the vehicle
                                    // is not known either, nothing is recorded for that VIN here.
                                    Vehicle v = new Vehicle(vin);
                                    if (v.Properties.VehicleID > 0)
                                    {
                                        errorList.Add(haulawayNumber);
                                        string URL = string.Format("/RALDERIA/VINDetail/VINDetailExportShipperOverride.aspx?VIN={0}&VehicleID={1}",
                                                   vin,
                                                   v.Properties.VehicleID
                                               );
                                        returnedValues.Add(new returnedValue
                                        {
                                            Haulaway = haulawayNumber,
                                            VIN = vin,
                                            result = "ERROR: No doc created",
                                            URL = URL
                                        }
                                    );
                                    }
                                    v = null;
                                }
                            }
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                throw new Exception(string.Format("Melsabex.RALDERIA.EltaVik.BO.CdMExportShipperDocumentBulkUploader.parseVins:  {0}", ex.Message));
            }
        }
        /// <summary>
        /// Looks up one shipper document per VIN and sorts each VIN into ready, warning or error,
        /// adding a row for every line.
        /// </summary>
        private void parseVins(string[] vins)
        {
            try
            {

                foreach (string vin in vins)
                {
                    CdMExportShipperDocument exportShipper = new CdMExportShipperDocument(vin);
                    if (exportShipper.Properties.VehicleID > 0)
                    {
                        // The sent state is computed once with the same rule as in parseHaulaways:
                        // not null and not DateTime.MinValue.
                        bool sent = exportShipper.Properties.EDIDateSent != null && exportShipper.Properties.EDIDateSent != DateTime.MinValue;
                        // Outcomes: not held and sent gives "Ready To Submit"; not held and not
                        // sent gives "Already queued"; held and sent is accepted with a warning;
                        // held and not sent gives "Already queued/On Hold".
                        if (!exportShipper.Properties.OnHold)
                        {
                            if (sent)
                            {
                                validatedList.Add(vin);
                                exportShipperDocuments.Add(exportShipper);
                                returnedValues.Add(new returnedValue 
                                            {
                                                VIN = vin,
                                                result = "Ready To Submit",
                                                URL = ""
                                            }
                                );
                            }
                            else
                            {
                                errorList.Add(vin);
                                returnedValues.Add(new returnedValue
                                {
                                    VIN = vin,
                                    result = "ERROR: Already queued",
                                    URL = ""
                                }
                                );
                            }
                        }
                        else if (sent)
                        {
                            validatedList.Add(vin);
                            exportShipperDocuments.Add(exportShipper);
                            returnedValues.Add(new returnedValue 
                                        {
                                            VIN = vin,
                                            result = "WARNING: Ready To Submit/On Hold",
                                            URL = ""
                                        }
                            );
                        }
                        else
                        {
                            errorList.Add(vin);
                            returnedValues.Add(new returnedValue
                            {
                                VIN = vin,
                                result = "ERROR: Already queued/On Hold",
                                URL = ""
                            }
                            );
                        }
                    }
                    else
                    {
                        // Without a document, a known vehicle gets "No doc created" with an
                        // override link, and an unknown one gets "Invalid VIN".
                        Vehicle v = new Vehicle(vin);
                        if (v.Properties.VehicleID > 0)
                        {
                            errorList.Add(vin);
                            string URL = string.Format("/RALDERIA/VINDetail/VINDetailExportShipperOverride.aspx?VIN={0}&VehicleID={1}",
                                        vin,
                                        v.Properties.VehicleID
                                    );
                            returnedValues.Add(new returnedValue 
                                        {
                                            VIN = vin,
                                            result = "ERROR: No doc created",
                                            URL = URL
                                        }
                            );
                        }
                        else
                        {
                            errorList.Add(vin);
                            returnedValues.Add(new returnedValue 
                                        {
                                            VIN = vin,
                                            result = "ERROR: Invalid VIN",
                                            URL = ""
                                        }
                            );
                        }
                        v = null;
                    }
                }
            }
            catch (Exception ex)
            {
                throw new Exception(string.Format("Melsabex.RALDERIA.EltaVik.BO.CdMExportShipperDocumentBulkUploader.parseVins:  {0}", ex.Message));
            }
        }


        /// <summary>
        /// Retransmits every document kept by the latest check, with userID passed through to
        /// Retransmit.
        /// </summary>
        public void resend(int userID)
        {
            try
            {
                // With no kept documents, returnedValues is left holding the check results
                // unchanged.
                if (exportShipperDocuments.Count > 0)
                {
                    // The check rows are replaced by one submission row per kept document.
                    returnedValues.Clear();
                    foreach (CdMExportShipperDocument exportShipper in exportShipperDocuments)
                    {
                        try
                        {
                            // Each document gets its own scope, and Complete is called before the
                            // "Submitted" row is added. An exception from Retransmit or Complete
                            // lands in the inner catch, becomes an ERROR row, and the loop moves
                            // on to the next document.
                            using (TxScope txScope = new TxScope(System.Transactions.TransactionScopeOption.Required))
                            {
                                exportShipper.Retransmit(1, 0, userID);
                                txScope.Complete();
                                returnedValues.Add(new returnedValue
                                {
                                    ShipperNumber = exportShipper.Properties.ShipperNumber,
                                    Haulaway = exportShipper.Properties.OriginPortCodeHaulawayNumber,
                                    VIN = exportShipper.Properties.VIN,
                                    result = "Submitted",
                                    URL = ""
                                }
                                );
                            }
                        }
                        catch (Exception ex)
                        {
                            // Haulaway here comes from the document's
                            // OriginPortCodeHaulawayNumber, not from the input line.
                            returnedValues.Add(new returnedValue
                            {
                                ShipperNumber = exportShipper.Properties.ShipperNumber,
                                Haulaway = exportShipper.Properties.OriginPortCodeHaulawayNumber,
                                VIN = exportShipper.Properties.VIN,
                                result = string.Format("ERROR: {0}", ex.Message),
                                URL = ""
                            }
                            );
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                // Only failures outside the per-document handling reach this outer wrapper.
                throw new Exception(string.Format("Melsabex.RALDERIA.EltaVik.BO.CdMExportShipperDocumentBulkUploader.resend:  {0}", ex.Message));
            }
        }
    }

}

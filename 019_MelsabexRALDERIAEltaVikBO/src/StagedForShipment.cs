/*
 * Turns pasted lines of VIN and bay pairs into a results table and writes each row to the staging
 * store. parseTextBox clears and rebuilds the table, the error and valid lists, and the message,
 * removing duplicate rows. checkText only parses and returns the raw line count. stage parses and
 * then inserts every row inside one transaction scope, marking each row Submitted or Error. The
 * location, destination, operator, shift and event date given at construction, or set later
 * through the properties, are passed with every insert.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Transactions;
using System.Text.RegularExpressions;

using Melsabex.RALDERIA.EltaVik.BO;
using Melsabex.Transactions;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    /// <summary>
    /// Stages pasted "VIN,bay" lines for shipment; parsed rows, errors and valid lines are kept
    /// on the instance until the next parse replaces them.
    /// </summary>
    public class StagedForShipment
    {
        private int customerID = -1;
        private int locationID = -1;
        private int destinationID = -1;
        private int shift = 1;
        private string eventDate = string.Empty;
        private string operatorID = string.Empty;

        /// <summary>
        /// The VIN, BayLocation and Result string columns are added in the constructor.
        /// parseTextBox can replace this table with a deduplicated copy, so ReturnedValues should
        /// be read again after each parse.
        /// </summary>
        private DataTable returnedValues = new DataTable("Results");
        private string messages = string.Empty;
        private List<string> errorList = new List<string>();
        private List<string> validatedList = new List<string>();

        public StagedForShipment(int customerID, int locationID, int destinationID, string operatorID, int shift, string eventDate)
        {
            this.customerID = customerID;
            this.locationID = locationID;
            this.destinationID = destinationID;
            this.operatorID = operatorID;
            this.shift = shift;
            this.eventDate = eventDate;
            returnedValues.Columns.Add(new DataColumn("VIN", Type.GetType("System.String")));
            returnedValues.Columns.Add(new DataColumn("BayLocation", Type.GetType("System.String")));
            returnedValues.Columns.Add(new DataColumn("Result", Type.GetType("System.String")));
        }
        public string OperatorID { get { return operatorID; } set { operatorID = value; } }

        public int DestinationID { get { return destinationID; } set { destinationID = value; } }
        public int LocationID { get {return locationID;} set {locationID = value;} }

        public int CustomerID {get {return customerID;} set {customerID = value;}}
        /// <summary>
        /// Lists errors first, then valid lines, one per line; both lists hold the latest parse
        /// only.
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
        public List<string> ErrorList {
            get { return errorList; }
        }

        public DataTable ReturnedValues { get { return returnedValues; } }
        public string Messages { get { return messages.Trim(); } }

        public void stage(string text)
        {
            try
            {
                // A single scope wraps the parse and all inserts, and Complete is reached only
                // when no step throws.
                using (TxScope txScope = new TxScope(TransactionScopeOption.Required))
                {
                    parseTextBox(text);
                    foreach (DataRow r in returnedValues.Rows)
                    {
                        // A return of 0 marks the row Submitted and any other value marks it
                        // Error. Either way the loop continues and the scope is still completed.
                        if (Melsabex.RALDERIA.EltaVik.DA.StagedForShipment.spStagedForShipmentStageInsert(locationID, destinationID, operatorID, r["VIN"].ToString(), r["BayLocation"].ToString(), shift, eventDate) == 0)
                        {
                            r["Result"] = "Submitted";
                        }
                        else
                        {
                            r["Result"] = "Error";
                        }
                    }
                    txScope.Complete();
                }
            }
            catch (Exception ex)
            {
                throw new Exception(string.Format("Melsabex.RALDERIA.EltaVik.BO.StagedforShipment.stage:  {0}", ex.Message));
            }
        }

        public int checkText(string text)
        {
            try
            {
                // The count comes from the raw non-empty lines, bad ones included. For example,
                // "V1,B1\nV2\n" returns 2 while only one row is staged.
                int count = text.Split(new string[] { "\n", "\r\n" }, StringSplitOptions.RemoveEmptyEntries).Length;
                parseTextBox(text);
                return count;
            }
            catch (Exception ex)
            {
                throw new Exception(string.Format("Melsabex.RALDERIA.EltaVik.BO.StagedforShipment.checkText:  {0}", ex.Message));
            }
        }

        public void parseTextBox(string text)
        {
            try
            {
                // Clearing the rows, lists and message allows repeated parses to replace earlier
                // results.
                returnedValues.Rows.Clear();
                errorList.Clear();
                validatedList.Clear();
                messages = string.Empty;

                string[] lines = text.Split(new string[] { "\n", "\r\n" }, StringSplitOptions.RemoveEmptyEntries);
                
                foreach (string line in lines)
                {
                    // Everything except letters, digits, ';', ',', ':' and spaces is stripped. For
                    // example, "1HG-82633,A 12\t" becomes "1HG82633,A 12".
                    string cleanRow = Regex.Replace(line, "[^a-zA-Z0-9;,: ]", "");
                    // Any of the three separators splits the line, and empty pieces are kept. So
                    // "V1,,B1" gives three pieces (BAD LINE), and "V1," gives ["V1",""] (BAD BAY).
                    string[] vinBayList = cleanRow.Split(new string[] { ";", ",", ":" }, StringSplitOptions.None);

                    if (vinBayList.Length == 2)
                    {
                        if (vinBayList[0].Trim().Length > 0 && vinBayList[1].Trim().Length > 0)
                        {
                            DataRow r = returnedValues.NewRow();
                            r["VIN"] = vinBayList[0].Trim();
                            r["BayLocation"] = vinBayList[1].Trim();
                            r["Result"] = "Pending";

                            returnedValues.Rows.Add(r);

                            // validatedList is not deduplicated, so OutputText still shows
                            // repeated lines after the table has dropped them.
                            validatedList.Add(string.Format("{0},{1}", vinBayList[0].Trim(), vinBayList[1].Trim()));
                        }
                        else if (vinBayList[0].Trim().Length == 0)
                        {
                            errorList.Add(string.Format("ERROR: {0} BAD VIN", line));
                        }
                        else if (vinBayList[1].Trim().Length == 0)
                        {
                            errorList.Add(string.Format("ERROR: {0} BAD BAY", line));
                        }
                    }
                    else if (vinBayList.Length != 0)
                    {
                        errorList.Add(string.Format("ERROR: {0} BAD LINE", line));
                    }
                }
                // Rows are deduplicated on all three columns. Every Result is "Pending" at this
                // point, so this amounts to deduplicating by VIN and bay pair, and the same VIN
                // with two different bays keeps both rows.
                int cnt = returnedValues.Rows.Count;
                if (cnt > 1)
                {
                    DataView view = new DataView(returnedValues);
                    returnedValues = view.ToTable(true, new string[] { "VIN", "BayLocation", "Result" });
                    // For example, 3 rows with one exact repeat give "1 Dupes removed! (2
                    // staged)". The message stays empty when nothing was removed.
                    if (returnedValues.Rows.Count != cnt) messages = string.Format("{0} Dupes removed! ({1} staged)", cnt - returnedValues.Rows.Count, returnedValues.Rows.Count);
                }
            }
            catch (Exception ex)
            {
                throw new Exception(string.Format("Melsabex.RALDERIA.EltaVik.BO.StagedforShipment.parseTextBox:  {0}", ex.Message));
            }
        }

    }

}

/*
 * Wraps the stored procedures in the FVSCMSREPORTS database that log a dealer EDI import. There is
 * one call per rejected segment line, and one row of counters per import, keyed by partner, date,
 * sequence and carrier. Each method builds a Hashtable of @-named parameters and passes it to
 * SqlData.RunSql as a stored procedure call, and no state is kept between calls. The lookup method
 * returns a counter row's ID, which is the only key the update method accepts.
 */
using System.Collections;
using System.Data;

using Melsabex.Data;

namespace Melsabex.IDM.DA
{
    public class FordDealer
    {
        #region Insert Methods
        /// <summary>
        /// Logs one rejected segment, storing the raw line and sender code beside the error text so
        /// the line can be traced back to its partner feed.
        /// </summary>
        public static void InsertFordDealerImportError(int intEDIPartnerID, string strSegmentLine, string strSenderCode, string strErrorMsg)
        {
            Hashtable parmList = new Hashtable();

            parmList.Add("@EDIPartnerID", intEDIPartnerID);
            parmList.Add("@SegmentLine", strSegmentLine);
            parmList.Add("@SenderCode", strSenderCode);
            parmList.Add("@ErrorMsg", strErrorMsg);

            SqlData.RunSql("FVSCMSREPORTS", "spInsertFordDealerImportError", parmList, CommandType.StoredProcedure);

        }
        /// <summary>
        /// Creates the counter row for one import. Date and sequence are passed as strings without
        /// parsing, so their format is whatever caller and procedure agree on. Unlike the update,
        /// this call also stores the detail count and the vendor.
        /// </summary>
        public static void InsertFordDealerImportCount(int intEDIPartnerID, string strDate, string strSeq, string strCarrier, int intDetCNT, int intInspectionRecords, int intInspRecsOver30, int intDelvyRecs, int intDelvyRecsOver30, int intClean, int intErrors, string strVendor)
        {
            Hashtable parmList = new Hashtable();

            parmList.Add("@EDIPartnerID", intEDIPartnerID);
            parmList.Add("@Date", strDate);
            parmList.Add("@Seq", strSeq);
            parmList.Add("@Carrier", strCarrier);
            parmList.Add("@DetCNT", intDetCNT);
            parmList.Add("@InspRecs", intInspectionRecords);
            parmList.Add("@InspRecsOver30", intInspRecsOver30);
            parmList.Add("@DelvyRecs", intDelvyRecs);
            parmList.Add("@DelvyRecsOver30", intDelvyRecsOver30);
            parmList.Add("@Clean", intClean);
            parmList.Add("@Errors", intErrors);
            parmList.Add("@Vendor", strVendor);

            SqlData.RunSql("FVSCMSREPORTS", "spInsertFordDealerImportCount", parmList, CommandType.StoredProcedure);
        }
        #endregion

        #region Update Methods

        /// <summary>
        /// Overwrites the six counters of an existing row found only by its ID. The detail count,
        /// date, sequence, carrier and vendor keep their inserted values.
        /// </summary>
        public static void UpdateFordDealerImportCount(int intFordDealerImportCountID, int intInspectionRecords, int intInspRecsOver30, int intDelvyRecs, int intDelvyRecsOver30, int intClean, int intErrors)
        {
            Hashtable parmList = new Hashtable();

            parmList.Add("@FordDealerImportCountID", intFordDealerImportCountID);
            parmList.Add("@InspRecs", intInspectionRecords);
            parmList.Add("@InspRecsOver30", intInspRecsOver30);
            parmList.Add("@DelvyRecs", intDelvyRecs);
            parmList.Add("@DelvyRecsOver30", intDelvyRecsOver30);
            parmList.Add("@Clean", intClean);
            parmList.Add("@Errors", intErrors);

            SqlData.RunSql("FVSCMSREPORTS", "spUpdateFordDealerImportCount", parmList, CommandType.StoredProcedure);
        }
        #endregion

        #region Get Methods
        public static int GetExportEDIPartnerIDbyVenderCode(string strVendorCode)
        {
            Hashtable parmList = new Hashtable();

            parmList.Add("@VendorCode", strVendorCode);

            // The partner ID comes back as the procedure's return value: it is read from the
            // @RETURN_VALUE entry and unboxed, so the cast throws if that entry is null or not a
            // boxed int.
            return (int)Data.SqlData.RunSql("FVSCMSREPORTS", "spGetExportEDIPartnerIDbyVenderCode", parmList, CommandType.StoredProcedure)["@RETURN_VALUE"];

        }

        /// <summary>
        /// Takes the same four values that InsertFordDealerImportCount stores, so its result can be
        /// passed as the ID to UpdateFordDealerImportCount.
        /// </summary>
        public static int GetFordDealerImportCountIDbyEDIPartnerIDDateSeqCarrier(int intEDIPartnerID, string strDate, string strSeq, string strCarrier)
        {
            Hashtable parmList = new Hashtable();

            parmList.Add("@EDIPartnerID", intEDIPartnerID);
            parmList.Add("@Date", strDate);
            parmList.Add("@Seq", strSeq);
            parmList.Add("@Carrier", strCarrier);


            return (int)Data.SqlData.RunSql("FVSCMSREPORTS", "spGetFordDealerImportCountIDbyEDIPartnerIDDateSeqCarrier", parmList, CommandType.StoredProcedure)["@RETURN_VALUE"];
        }
        #endregion
    }
}

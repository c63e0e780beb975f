/*
 * Wraps stored procedures for transportation bill rates and their lookup lists (batch types,
 * items, currencies), and each call opens and disposes its own entity context. List methods call
 * ToList inside the using block so their results outlive the context. Single-value methods take
 * the first row of the procedure's result. The insert, end-date update and active-count methods
 * unwrap that value with .Value, so a procedure that returns no row or a null value raises
 * InvalidOperationException instead of returning a number.
 */
#region using

using System;
using System.Collections.Generic;
using System.Linq;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;

#endregion using

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class Accounting
    {
        #region Constructors

        #endregion Constructors

        #region Public Methods

        //   Account setup for Trans Bill.

        public static List<spAccountingTransportationBillRateBatchTypeFetchAll_Result> AccountingTransactionBatchTypeFetchAll()
        {
            using (var dm = new RALDERIAEntities())
            {
                return dm.spAccountingTransportationBillRateBatchTypeFetchAll().ToList();
            }
        }

        public static List<spAccountingTransportationBillRateAcuityItemFetchAll_Result> AcuityItemList()
        {
            using (var dm = new RALDERIAEntities())
            {
                return dm.spAccountingTransportationBillRateAcuityItemFetchAll().ToList();
            }
        }

        /// <summary>
        /// Every filter except userID may be null. ignoreEndDate and endDate are both passed
        /// through, and the procedure decides how they combine.
        /// </summary>
        public static List<spAccountingTransportationBillRateSelectByOriginLocIDByDestLocIDByUserID_Result> SelectDriveawayBillRateMaintenace(int? originLocationID, int? destLocationID, bool ignoreEndDate, DateTime? endDate, int? batchTypeID, int userID)
        {
            using (var dm = new RALDERIAEntities())
            {
                return dm.spAccountingTransportationBillRateSelectByOriginLocIDByDestLocIDByUserID(originLocationID, destLocationID, ignoreEndDate, endDate, batchTypeID, userID).ToList();
            }
        }

        public static List<spCurrencyFetchAll_Result> CurrencyFetchAll()
        {
            using (var dm = new RALDERIAEntities())
            {
                return dm.spCurrencyFetchAll().ToList();
            }
        }

        /// <summary>
        /// Returns the row count the procedure reports after setting the end date of one rate; a
        /// null endDate is passed through unchanged.
        /// </summary>
        public static int UpdateDriveawayBillRate(int billRateID, DateTime? endDate)
        {
            using (var dm = new RALDERIAEntities())
            {
                int? rowsUpdated = dm.spAccountingTransportationBillRateUpdateEndDateByBillRateID(billRateID, endDate).FirstOrDefault();
                return rowsUpdated.Value;
            }
        }

        public static int InsertDriveawayBillRate(int originLocationID, int destLocationID, decimal rate, DateTime beginDate, string acuityItemID, int batchTypeID, int currencyID)
        {
            using (var dm = new RALDERIAEntities())
            {
                int? insertedRow = dm.spAccountingTransportationBillRateInsert(originLocationID, destLocationID, rate, beginDate, acuityItemID, batchTypeID, currencyID).FirstOrDefault();
                return insertedRow.Value;
            }
        }

        /// <summary>
        /// Returns the procedure's count for one origin and destination pair, e.g. 0 when that pair
        /// has no active rate.
        /// </summary>
        public static int CurrentActive(int originLocationID, int destinationLocationID)
        {
            using (var dm = new RALDERIAEntities())
            {
                int? currentActiveCount = dm.spAccountingTransportationBillRateCountActiveSelectByOriginLocIDByDestLocID(originLocationID, destinationLocationID).FirstOrDefault();
                return currentActiveCount.Value;
            }
        }

        public static spAccountingTransportationBillRateSelectByBillRateID_Result SelectDriveawayBillRate(int billRateID)
        {
            using (var dm = new RALDERIAEntities())
            {
                // FirstOrDefault gives null when no rate matches billRateID, so callers must check
                // the result.
                return dm.spAccountingTransportationBillRateSelectByBillRateID(billRateID).FirstOrDefault();
            }
        }
        #endregion Public Methods

        #region Protected Methods

        #endregion Protected Methods

        #region Private Methods

        #endregion Private Methods
    }
}

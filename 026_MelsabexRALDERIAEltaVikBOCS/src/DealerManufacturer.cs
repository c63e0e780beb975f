/*
 * Reads, writes and deletes a dealer code record that links a location to a manufacturer, and logs
 * each write through the Log_LoggibleEntityBase base class. The two loading constructors fill the
 * properties from stored procedures and then call SetInitialFieldValues. Save, Insert and Delete
 * each run their stored procedure and LogEvent inside one TxScope, calling Complete only after
 * both succeed. InsertDummyDealer works through the RALDERIA.DA layer instead: it returns an
 * existing location for a dealer code, or creates an inactive placeholder location and its link.
 */
using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Dynamic;
using System.Linq;
using Melsabex.Data;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.Transactions;
using System.Transactions;
using Melsabex.RALDERIA.EltaVik.Entity;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class DealerManufacturer : Log_LoggibleEntityBase
    {
        public int DealerManufacturerID { get; set; }
        public int LocationID { get; set; }
        public int ManufacturerID { get; set; }
        public string DealerCode { get; set; }
        public string SellingCode { get; set; }
        public string Market { get; set; }
        public string Region { get; set; }
        public DateTime CreateDate { get; set; }

        /// <summary>
        /// Gives the base class this object's runtime type, so a subclass reports its own type
        /// rather than DealerManufacturer.
        /// </summary>
        protected override Type ChildType
        {
            get { return GetType(); }
        }

        /// <summary>
        /// Gives the base class this instance itself.
        /// </summary>
        protected override object CurrentChildObjectInstance
        {
            get { return this; }
        }

        /// <summary>
        /// Every constructor passes the same "LDM" value to the base class.
        /// </summary>
        public DealerManufacturer()
            : base("LDM")
        { 
        }

        /// <summary>
        /// Loads by primary key. If no row comes back, the properties keep their defaults (IDs 0,
        /// strings null), and SetInitialFieldValues still runs.
        /// </summary>
        public DealerManufacturer(int dealerManufacturerID)
            : base("LDM")
        {
            using (var db = new RALDERIAEntities())
            {               
                var result = db.spLocationDealerManufacturerSelectByID(dealerManufacturerID).FirstOrDefault();

                if (Equals(result,null) == false)
                {
                    DealerManufacturerID = dealerManufacturerID;
                    LocationID = result.fdLocationID;
                    ManufacturerID = result.fdManufacturerID;
                    DealerCode = result.fdDealerCode;
                    CreateDate = result.fdCreateDate;
                    // Null market, region and selling code become empty strings here, and Save and
                    // Insert turn empty strings back into null. A null column that is loaded and
                    // saved therefore stays null instead of becoming an empty string.
                    Market = result.fdMarket ?? string.Empty;
                    Region = result.fdRegion ?? string.Empty;
                    SellingCode = result.fdSellingCode ?? string.Empty;
                }                
            }
            SetInitialFieldValues();
        }

        /// <summary>
        /// The stored procedure takes the location first and the manufacturer second, the reverse
        /// of this constructor's parameters. The ID comes from the row found, and a miss leaves it
        /// 0.
        /// </summary>
        public DealerManufacturer(int manufacturerID, int locationID)
            : base("LDM")
        {
            using (var db = new RALDERIAEntities())
            {

                var result = db.dbo_spDealerLocationSelectByLocationIDManufacturerID(locationID, manufacturerID).FirstOrDefault();

                if (Equals(result, null) == false)
                {
                    DealerManufacturerID = result.fdDealerManufacturerID;
                    LocationID = result.fdlocationID;
                    ManufacturerID = result.fdManufacturerID;
                    DealerCode = result.fdDealerCode;
                    CreateDate = result.fdCreateDate;
                    Market = result.fdMarket ?? string.Empty;
                    Region = result.fdRegion ?? string.Empty;
                    SellingCode = result.fdSellingCode ?? string.Empty;
                }
            }
            SetInitialFieldValues();
        }

        public static List<spLocationDealerManufacturerFetchByManufacturer_Result> FetchByManufacturerID(int manufacturerID)
        {
            using (var db = new RALDERIAEntities())
            {
                // The second argument is passed as null. ToList reads all rows before the context
                // is disposed, so the returned list is usable afterwards.
                return db.spLocationDealerManufacturerFetchByManufacturer(manufacturerID, null).ToList();
            }
        }

        /// <summary>
        /// The procedure returns the row's ID, which replaces DealerManufacturerID. The event is
        /// logged as "UPDATE" whether the row was inserted or updated.
        /// </summary>
        public void Save(Log_EventSource src)
        {
            string logEventName = "UPDATE";
            using (var sc = new TxScope(TransactionScopeOption.Required))
            {
                using (var db = new RALDERIAEntities())
                {
                    // update is sproc decides.  No need for an external if statement
                    this.DealerManufacturerID = db.spLocationDealerManufacturerInsertUpdate(LocationID, ManufacturerID, DealerCode, string.IsNullOrEmpty(Market) ? null : Market, string.IsNullOrEmpty(Region) ? null : Region, string.IsNullOrEmpty(SellingCode) ? null : SellingCode).FirstOrDefault().Value;
                }
                // Logging comes after the write so it records the ID the procedure returned. It
                // sits in the same scope, so Complete is reached only when both succeed. If the
                // procedure returns a null ID, .Value throws and Complete is skipped.
                base.LogEvent(logEventName, DealerManufacturerID, src);
                sc.Complete();
            }
        }

        public void Delete(Log_EventSource src)
        {
            string logEventName = "DELETE";
            using (var sc = new TxScope(TransactionScopeOption.Required))
            {
                using (var db = new RALDERIAEntities())
                {
                    // The procedure's result is read but never checked, so the DELETE event is
                    // logged and the scope completed whatever the result holds.
                    var result = db.spLocationDealerManufacturerDelete(DealerManufacturerID).FirstOrDefault();
                }
                base.LogEvent(logEventName, DealerManufacturerID, src);
                sc.Complete();
            }
        }

     

        /// <summary>
        /// Returns the location ID for a manufacturer and dealer code pair, or 0 when no row
        /// matches, so callers test for 0 rather than null.
        /// </summary>
        public static int SelectLocationIDByManufacturerIDDealerCode(int manufacturerID, string dealerCode)
        {            
            using (var db = new RALDERIAEntities())
            {
                var result = db.dbo_spLocationDealerManufacturerSelectByManufacturerIDAndDealerCode(manufacturerID, dealerCode).FirstOrDefault();

                if (Equals(result, null) == false)
                {
                    return result.fdLocationID;
                }
            }
            return 0;
        }

        /// <summary>
        /// Always inserts through the EF insert procedure, unlike Save, which lets the procedure
        /// choose. It logs the new ID as "CREATE" and returns it.
        /// </summary>
        public int Insert(Log_EventSource src)
        {
            string logEventName = "CREATE";
            using (var sc = new TxScope(TransactionScopeOption.Required))
            {
                using (var db = new RALDERIAEntities())
                {
                    this.DealerManufacturerID = db.dbo_spLocationDealerManufacturerInsertEF(LocationID, ManufacturerID, DealerCode, string.IsNullOrEmpty(Market) ? null : Market, string.IsNullOrEmpty(Region) ? null : Region, string.IsNullOrEmpty(SellingCode) ? null : SellingCode).FirstOrDefault().Value;
                }

                base.LogEvent(logEventName, DealerManufacturerID, src);
                sc.Complete();
            }
            return DealerManufacturerID;
        }

        public static int InsertDummyDealer(string dealerCode, int manufacturerID)
        {
            var locationID = RALDERIA.DA.LocationDealerManufacturer.FetchLocationID(manufacturerID, dealerCode);
            if (locationID <= 0)
            {// create dummy location , put it into locationdealername
                locationID = (int)RALDERIA.DA.Location.NewLocation(
                  strLocationName: string.Format("Auto-generated Dealer Location: {0} for Manufacturer: {1}", dealerCode, manufacturerID.ToString()), 
                  strDescription: string.Format("Auto-generated Dealer Location for dealer code {0} for Manufacturer: {1}.  Created by Partner 660 ASN Processor.", dealerCode, manufacturerID.ToString()),
                  intTimeZoneID: 0, 
                  strAddress: string.Empty,
                  strAddress2: string.Empty,
                  strCity: string.Empty,
                  strContact: string.Empty,
                  strCountry: string.Empty,
                  strFax: string.Empty,
                  strPhone: string.Empty,
                  strZipCode: string.Empty,
                  strState: string.Empty,
                  strCapacity: string.Empty,
                  strRampCode: string.Empty,
                  strMelsabexLocationCode: string.Empty,
                  strMelsabexLocationCodeShortcut: string.Empty,
                  blnActive: false,
                  strSPLC: string.Empty,
                  lngRegionID: 0,
                  blnSendEDI: false,
                  lngLocationTypeID: 0,
                  blnMelsabexSite: false,
                  intPDTDestinationApplicationID: 0,
                  blnUsePrebay: false,
                  dblLatitude: 0,
                  dblLongitude: 0);

                // A non-positive ID from either the location creation or the link raises
                // ValidationException, so this method only ever returns a positive location ID.
                if (locationID <= 0) { throw new System.ComponentModel.DataAnnotations.ValidationException(string.Format("Location could not be created for Dealer Code {0} and ManufacturerID {1}", dealerCode, manufacturerID.ToString())); }

                var insertUpdateResult = RALDERIA.DA.LocationDealerManufacturer.InsertUpdate(locationID, manufacturerID, dealerCode);
                if(insertUpdateResult <= 0) { throw new System.ComponentModel.DataAnnotations.ValidationException(string.Format("LocationDealerManufacter record could not be created for Dealer Code {0} and ManufacturerID {1}", dealerCode, manufacturerID.ToString())); }
            }
            return locationID;
        }
    }
}

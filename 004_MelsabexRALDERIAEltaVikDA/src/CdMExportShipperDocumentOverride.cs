/*
 * Reads and writes export shipping document overrides for a vehicle through CdM stored procedures
 * in the RALDERIA database, and also reads the current export shipper document for a VIN. The
 * fetch methods clear the shared select parameters, add one key and call a private select that
 * checks for that key. They then pass the returned IDataReader to a mapping method inside a using
 * block, so the reader is disposed after mapping. Insert writes the override and then prestages an
 * on-hold EDI shipping document for the same vehicle. The static methods and the EDI helpers build
 * their own Hashtable instead of using instance state.
 */
using System;
using System.Collections;
using System.Data;
using System.Data.SqlClient;
using Melsabex.Data;
using Melsabex.Library;
using Melsabex.RALDERIA.EltaVik.BusinessEntity;

namespace Melsabex.RALDERIA.EltaVik.DA
{
    public class CdMExportShipperDocumentOverride : DABase
    {
        #region Constructors

        public CdMExportShipperDocumentOverride()
        {
        }

        #endregion

        #region Fetch

        /// <summary>
        /// Clearing first lets one instance be reused: afterwards the select table holds only the
        /// override ID, which SelectByOverwriteID requires.
        /// </summary>
        public void getObjectInfo(int intOverwriteID, Melsabex.RALDERIA.EltaVik.BusinessEntity.CdMExportShipperDocumentOverride objBE)
        {
            m_htbSelectParams.Clear();
            m_htbSelectParams.Add("@ExportShippingDocumentOverwriteID", intOverwriteID);

            // Default database
            using (IDataReader drInfo = SelectByOverwriteID())
            {
                setPropertiesBasic(drInfo, objBE);
            }

        }

        public void getObjectInfoByVehicleID(int intVehicleID, Melsabex.RALDERIA.EltaVik.BusinessEntity.CdMExportShipperDocumentOverride objBE)
        {
            m_htbSelectParams.Clear();
            m_htbSelectParams.Add("@VehicleID", intVehicleID);

            // Default database
            using (IDataReader drInfo = SelectMostRecentByVehicleID())
            {
                setPropertiesBasic(drInfo, objBE);
            }

        }

        public void getCurrentExportShipperObjectInfo(string vin, Melsabex.RALDERIA.EltaVik.BusinessEntity.CdMExportShipperDocument objBE)
        {
            m_htbSelectParams.Clear();
            m_htbSelectParams.Add("@VINs", vin);

            // Default database
            using (IDataReader drInfo = SelectCurrentExportShipper())
            {
                setExportShipperPropertiesBasic(drInfo, objBE);
            }

        }


        ///**************** SetProperties **************

        private void setExportShipperPropertiesBasic(IDataReader drInfo, Melsabex.RALDERIA.EltaVik.BusinessEntity.CdMExportShipperDocument objBE)
        {
           
            // Every row read overwrites all the properties, so the last row decides the result and
            // zero rows leave objBE untouched. EDIDateSent is read as DateTime?, whereas BillDate
            // and PrintDate use plain DateTime.
            while (drInfo.Read())
            {
                objBE.ApprovalInit = drInfo.ReplaceNull<string>("fdApprovalInit");
                objBE.BillNumber = drInfo.ReplaceNull<string>("fdBillNumber");
                objBE.BasicUnit = drInfo.ReplaceNull<string>("fdBasicUnit");
                objBE.BillDate = drInfo.ReplaceNull<DateTime>("fdBillDate");
                objBE.BrokerCode = drInfo.ReplaceNull<string>("fdBrokerCode");
                objBE.CustomsCharges = drInfo.ReplaceNull<decimal>("fdCustoms");
               objBE.VehicleID = drInfo.ReplaceNull<int>("fdVehicleID");
                objBE.Dealer = drInfo.ReplaceNull<string>("fdDealer");
                objBE.DestinationCountry = drInfo.ReplaceNull<string>("fdDestinationCountryCode");
                objBE.EnglishDescription = drInfo.ReplaceNull<string>("fdEnglishDescription");
                objBE.ExchangeRate = drInfo.ReplaceNull<string>("fdExchangeRate");
               objBE.Cargo = drInfo.ReplaceNull<decimal>("fdCargo");
               objBE.CargoUSA = drInfo.ReplaceNull<decimal>("fdCargoUSA");
                objBE.EnglishDescription = drInfo.ReplaceNull<string>("fdEnglishDescription");
                objBE.ExchangeRate = drInfo.ReplaceNull<string>("fdExchangeRate");
               
                objBE.Insurance = drInfo.ReplaceNull<string>("fdInsurance");
               objBE.Options = drInfo.ReplaceNull<string>("fdOptions");
               objBE.PedimentoType = drInfo.ReplaceNull<string>("fdPEdimentoType");
               objBE.PedimentoNumber = drInfo.ReplaceNull<string>("fdPedimentoNumber");
               objBE.OriginPortCodeHaulawayNumber = drInfo.ReplaceNull<string>("fdOriginPortCodeHaulawayNumber");
               objBE.TotalPrice = drInfo.ReplaceNull<decimal>("fdTotalPrice");
               objBE.PlantCode = drInfo.ReplaceNull<string>("fdPlantCode");
               objBE.PortCode = drInfo.ReplaceNull<string>("fdPortCode");
               objBE.PrintDate = drInfo.ReplaceNull<DateTime>("fdPrintDate");
               objBE.Symbol = drInfo.ReplaceNull<string>("fdSymbol");
               objBE.Insurance = drInfo.ReplaceNull<string>("fdInsurance");
               objBE.KingRoute = drInfo.ReplaceNull<string>("fdKingRoute");
               objBE.ManufacturerPlantCode = drInfo.ReplaceNull<string>("fdManufacturerPlantCode");
               objBE.RFC = drInfo.ReplaceNull<string>("fdRFC");
               objBE.ShipperNumber = drInfo.ReplaceNull<string>("fdShipperNumber");
               objBE.SpanishDescription = drInfo.ReplaceNull<string>("fdSpanishDescription");
               objBE.TotalPesos = drInfo.ReplaceNull<decimal>("fdTotalPesos");
               objBE.TotalWithoutCargoUSA = drInfo.ReplaceNull<decimal>("fdTotalwoCargoUSA");
               objBE.UnitDetail = drInfo.ReplaceNull<string>("fdUnitDetail");
                objBE.TrasportType = drInfo.ReplaceNull<string>("fdTransportType");
               objBE.OriginPortCodeHaulawayNumber = drInfo.ReplaceNull<string>("fdOriginPortCodeHaulawayNumber");
                // VIN is taken from the fdWholeVIN column.
                objBE.VIN = drInfo.ReplaceNull<string>("fdWholeVIN");
                objBE.VON = drInfo.ReplaceNull<string>("fdVON");
                objBE.EDIDateSent = drInfo.ReplaceNull<DateTime?>("fdEDIDateSent");
                objBE.ExportShippingDocumentID = drInfo.ReplaceNull<int>("fdExportShippingDocumentID");
                objBE.OnHold = drInfo.ReplaceNull<bool>("fdEDIOnHold");
                objBE.Sticker1 = drInfo.ReplaceNull<string>("fdSticker1");
                objBE.Sticker2 = drInfo.ReplaceNull<string>("fdSticker2");
                objBE.Sticker3 = drInfo.ReplaceNull<string>("fdSticker3");
                objBE.Sticker4= drInfo.ReplaceNull<string>("fdSticker4");
                objBE.Sticker5 = drInfo.ReplaceNull<string>("fdSticker5");
            }
        }

        private void setPropertiesBasic(IDataReader drInfo, Melsabex.RALDERIA.EltaVik.BusinessEntity.CdMExportShipperDocumentOverride objBE)
        {

           while (drInfo.Read())
            {
                // ID comes from the same key column that SelectByOverwriteID filters on.
                objBE.ID = drInfo.ReplaceNull<int>("fdExportShippingDocumentOverwriteID");
                objBE.ApprovalInit = drInfo.ReplaceNull<string>("fdapprovalinit");
                objBE.BrokerCode = drInfo.ReplaceNull<string>("fdbrokercode");
                objBE.CreateDate = drInfo.ReplaceNull<DateTime>("fdcreatedate");
                objBE.CreatedByUserID = drInfo.ReplaceNull<int>("fduserid");
                objBE.CreatedByUserName = drInfo.ReplaceNull<string>("fdcreatedbyusername");
                objBE.Dealer = drInfo.ReplaceNull<string>("fddealer");
                objBE.DestinationCountryCode = drInfo.ReplaceNull<string>("fddestinationcountrycode");
                objBE.HaulawayNumber = drInfo.ReplaceNull<string>("fdHaulawayNumber");
                objBE.PedimentoNumber = drInfo.ReplaceNull<string>("fdpedimentonumber");
                objBE.PedimentoType = drInfo.ReplaceNull<string>("fdpedimentotype");
                objBE.RFC = drInfo.ReplaceNull<string>("fdrfc");
                objBE.TrasportType = drInfo.ReplaceNull<char>("fdtransporttype");
                objBE.VehicleID = drInfo.ReplaceNull<int>("fdvehicleid");
                objBE.Sticker1 = drInfo.ReplaceNull<string>("fdSticker1");
                objBE.Sticker2 = drInfo.ReplaceNull<string>("fdSticker2");
                objBE.Sticker3 = drInfo.ReplaceNull<string>("fdSticker3");
                objBE.Sticker4 = drInfo.ReplaceNull<string>("fdSticker4");
                objBE.Sticker5 = drInfo.ReplaceNull<string>("fdSticker5");

           }
        }

        #endregion


        #region Insert

        public int Insert(Melsabex.RALDERIA.EltaVik.BusinessEntity.CdMExportShipperDocumentOverride objBE)
        {
            setInsertBasicParameters(objBE);
            int returnValue = Insert();
            // A separate table keeps the EDI parameters out of m_htbInsertParams, which still
            // holds the override values.
            Hashtable htbEdiParams = new Hashtable();
            htbEdiParams.Add("@vehicleID", objBE.VehicleID);
            htbEdiParams.Add("@onHold", true);
            // CreateShipperOnHold makes the same call through RunSql.
            Melsabex.Data.SqlData.RunSql("RALDERIA", "edi.spTalvedexShippingDocumentPrestage", htbEdiParams, CommandType.StoredProcedure);
            return returnValue;
        }

        /// <summary>
        /// Null members become DBNull so the procedure stores NULL. Insert params are cleared
        /// first, so keys left by an earlier Insert on the same instance are not added again.
        /// </summary>
        private void setInsertBasicParameters(Melsabex.RALDERIA.EltaVik.BusinessEntity.CdMExportShipperDocumentOverride objBE)
        {
            m_htbInsertParams.Clear();

            // VehicleID is the only value here that is not passed through ToDBNull.
            m_htbInsertParams.Add("@VehicleID", objBE.VehicleID);
            m_htbInsertParams.Add("@Dealer", objBE.Dealer.ToDBNull<string>());
            m_htbInsertParams.Add("@HaulAwayNumber", objBE.HaulawayNumber.ToDBNull<string>());
            m_htbInsertParams.Add("@PedimentoType", objBE.PedimentoType.ToDBNull<string>());
            m_htbInsertParams.Add("@PedimentoNumber", objBE.PedimentoNumber.ToDBNull<string>());
            m_htbInsertParams.Add("@TransportType", objBE.TrasportType.ToDBNull<char>());
            m_htbInsertParams.Add("@ApprovalInit", objBE.ApprovalInit.ToDBNull<string>());
            m_htbInsertParams.Add("@RFC", objBE.RFC.ToDBNull<string>());
            m_htbInsertParams.Add("@BrokerCode", objBE.BrokerCode.ToDBNull<string>());
            m_htbInsertParams.Add("@DestinationCountryCode", objBE.DestinationCountryCode.ToDBNull<string>());
            m_htbInsertParams.Add("@UserID", objBE.CreatedByUserID.ToDBNull<int>());
            m_htbInsertParams.Add("@Sticker1", objBE.Sticker1.ToDBNull<string>());
            m_htbInsertParams.Add("@Sticker2", objBE.Sticker2.ToDBNull<string>());
            m_htbInsertParams.Add("@Sticker3", objBE.Sticker3.ToDBNull<string>());
            m_htbInsertParams.Add("@Sticker4", objBE.Sticker4.ToDBNull<string>());
            m_htbInsertParams.Add("@Sticker5", objBE.Sticker5.ToDBNull<string>());


        }


        #endregion

   

        #region SQL Access

        private int Insert()
        {
            

            // Default database
            return (int)SqlData.RunSql("RALDERIA", "[CdM].[spExportShippingDocumentOverwriteInsert]", m_htbInsertParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
        }

        /// <summary>
        /// Builds its own parameters, so it works without an instance. The key check always passes
        /// because the key is added on the line before. The reader is not disposed here, so the
        /// caller owns it.
        /// </summary>
        private static IDataReader SelectAllByVehicleID(int vehicleID)
        {
            Hashtable htbParms = new Hashtable();
            htbParms.Add("@VehicleID", vehicleID); 

            // Default database
            if (htbParms.ContainsKey("@VehicleID"))
                return (IDataReader)SqlData.GetData("RALDERIA", "[CdM].[spExportShippingDocumentOverwriteSelectAllByVehicleID]", htbParms, (int)SqlData.ACTION_OPTIONS.RETURN_DR, CommandType.StoredProcedure, "");
            else
                throw new Exception("SelectAllByVehicleID() procedure requires VehicleID which was not provided");
        }

        private IDataReader SelectMostRecentByVehicleID()         
        {
            // Default database
            if (m_htbSelectParams.ContainsKey("@VehicleID"))
                return (IDataReader)SqlData.GetData("RALDERIA", "[CdM].[spExportShippingDocumentOverwriteSelectMostRecentByVehicleID]", m_htbSelectParams, (int)SqlData.ACTION_OPTIONS.RETURN_DR, CommandType.StoredProcedure, "");
            else
                throw new Exception("SelectMostRecentByVehicleID() procedure requires VehicleID which was not provided");
        }

       

        private IDataReader SelectByOverwriteID()
        {
            // Default database
            if (m_htbSelectParams.ContainsKey("@ExportShippingDocumentOverwriteID"))
            return (IDataReader)SqlData.GetData("RALDERIA", "[CdM].[spExportShippingDocumentOverwriteSelectByID]", m_htbSelectParams, (int)SqlData.ACTION_OPTIONS.RETURN_DR, CommandType.StoredProcedure, "");
            else
                throw new Exception("SelectByOverwriteID() procedure requires @ExportShippingDocumentOverwriteID which was not provided");
        }

        private IDataReader SelectCurrentExportShipper()
        {
            // Default database
            if (m_htbSelectParams.ContainsKey("@VINs"))
                return (IDataReader)SqlData.GetData("RALDERIA", "[CdM].[spRPTTalvedexShippingDocumentSelect]", m_htbSelectParams, (int)SqlData.ACTION_OPTIONS.RETURN_DR, CommandType.StoredProcedure, "");
            else
                throw new Exception("SelectCurrentExportShipper() procedure requires @VINs which was not provided");
        }


        /// <summary>
        /// Uses RunSql rather than GetData, so no rows are read and the answer is the procedure's
        /// integer return value. The select table is cleared and refilled, which drops any key left
        /// by an earlier fetch on this instance.
        /// </summary>
        public int getPendingOverwriteID(int vehicleID)
        {
            m_htbSelectParams.Clear();
            m_htbSelectParams.Add("@VehicleID", vehicleID);
            // Default database
           return (int)SqlData.RunSql("RALDERIA", "[CdM].[spExportShippingDocumentOverwriteSelectQueuedChanges]", m_htbSelectParams, CommandType.StoredProcedure)["@RETURN_VALUE"];

        }

        /// <summary>
        /// Static and self-contained. The history reader is not disposed here, so the caller has to
        /// close it once done.
        /// </summary>
        public static IDataReader FetchAllHistory(int vehicleID)
        {
            Hashtable htbParms = new Hashtable();
            htbParms.Add("@VehicleID", vehicleID);

            // Default database
            
                return (IDataReader)SqlData.GetData("RALDERIA", "[CdM].[spRPTVehicleShippingDocumentHistory]", htbParms, (int)SqlData.ACTION_OPTIONS.RETURN_DR, CommandType.StoredProcedure, "");
            

        }
        public  void RetransmitEDI(int exportShippingDocumentID)
        {
            Hashtable htbParms = new Hashtable();
            htbParms.Add("@exportShippingDocumentID", exportShippingDocumentID); 

            // Default database

            SqlData.RunSql("RALDERIA", "[CdM].[spExportShippingDocumentRetransmitEDI]", htbParms, CommandType.StoredProcedure);
     
        }
     
        public void CreateShipperOnHold(int vehicleID)
        {
            Hashtable htbEdiParams = new Hashtable();
            htbEdiParams.Add("@vehicleID", vehicleID);
            htbEdiParams.Add("@onHold", true);
            SqlData.RunSql("RALDERIA", "[edi].[spTalvedexShippingDocumentPrestage]", htbEdiParams, CommandType.StoredProcedure);
        }

        #endregion

    }

}

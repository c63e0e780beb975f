/*
 * Reads, inserts and deactivates CdM route code definitions through stored procedures in the
 * RALDERIA database. getObjectInfo puts the route code ID into the inherited select parameters,
 * opens a reader through the private Select and maps rows onto a CdMRouteCodeDefinition. SelectAll
 * returns an unfiltered reader for the caller to consume and close. UpdateActive sends only the
 * active flag and the end-effective fields, and Insert turns a database error that mentions a
 * duplicate into a readable message. Parameters are added without clearing, so each instance suits
 * one call of each kind.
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
    public class CdMRouteCodeDefinition : DABase
    {
        #region Constructors

        public CdMRouteCodeDefinition()
        {
        }

        #endregion

        #region Fetch Methods

        /// <summary>
        /// The reader is disposed when the using block ends, and zero rows leave objBE as it was.
        /// </summary>
        public void getObjectInfo(int intRouteCodeID, Melsabex.RALDERIA.EltaVik.BusinessEntity.CdMRouteCodeDefinition objBE)
        {
            m_htbSelectParams.Add("@RouteCodeID", intRouteCodeID);

            // Default database
            using (IDataReader drInfo = Select())
            {
                setPropertiesBasic(drInfo, objBE);
            }

        }

        /// <summary>
        /// Passes a null parameter table typed as Hashtable because the procedure takes no
        /// arguments. The reader is handed to the caller without being disposed.
        /// </summary>
        public static IDataReader SelectAll()
        {

            // Default database
            return (IDataReader)SqlData.GetData("RALDERIA", "[CdM].[spRouteDefinitionSelectAll]", (Hashtable)null, (int)SqlData.ACTION_OPTIONS.RETURN_DR, CommandType.StoredProcedure, "");

        }

        /// <summary>
        /// Public, so callers of SelectAll can reuse it for the same mapping. Because it reads to
        /// the end, each row overwrites the previous one and only the final row's values remain.
        /// Active, ManufacturerID and the audit fields are read as nullable types, while ID and
        /// MarketID are plain ints.
        /// </summary>
        public void setPropertiesBasic(IDataReader drInfo, Melsabex.RALDERIA.EltaVik.BusinessEntity.CdMRouteCodeDefinition objBE)
        {
            while (drInfo.Read())
            {
                objBE.ID = drInfo.ReplaceNull<int>("fdroutecodeid");
                objBE.RouteCode = drInfo.ReplaceNull<string>("fdroutecode");
                objBE.Description = drInfo.ReplaceNull<string>("fdroutedescription");
                objBE.Active = drInfo.ReplaceNull<bool?>("fdactive");
                objBE.CDMTransportationType = drInfo.ReplaceNull<string>("fdtransportationtype");
                objBE.DestinationCountryCode = drInfo.ReplaceNull<string>("fddestinationcountrycode");
                objBE.DestinationPortName = drInfo.ReplaceNull<string>("fddestinationportname");
                objBE.DestinationRegionName = drInfo.ReplaceNull<string>("fddestinationregionname");
                objBE.ManufacturerID = drInfo.ReplaceNull<int?>("fdmanufacturerid");
                objBE.MarketID = drInfo.ReplaceNull<int>("fdmarketid");
                objBE.OriginPortCode = drInfo.ReplaceNull<string>("fdoriginportcode");
                objBE.OriginPortCodeHaulawayNumber = drInfo.ReplaceNull<string>("fdoriginportcodehaulawaynumber");
                objBE.OriginPortName = drInfo.ReplaceNull<string>("fdoriginportname");
                objBE.RouteKing = drInfo.ReplaceNull<string>("fdkingroute");
                objBE.CreateDate = drInfo.ReplaceNull<DateTime?>("fdcreatedate");
                objBE.CreatedUserID = drInfo.ReplaceNull<int?>("fduserid");
                objBE.EndEffectiveDate = drInfo.ReplaceNull<DateTime?>("fdendeffectivedate");
                objBE.EndEffectiveUserID = drInfo.ReplaceNull<int?>("fdendeffectiveuserid");
                objBE.CreatedByUserName = drInfo.ReplaceNull<string>("fdcreatedByUserName");
                objBE.DisabledUserName = drInfo.ReplaceNull<string>("fdDisabledUserName");
                


            }
        }
        #endregion


        #region Update, Insert

        /// <summary>
        /// Changes only the active state and who ended the definition and when; no other column is
        /// sent to the procedure.
        /// </summary>
        public virtual void UpdateActive(Melsabex.RALDERIA.EltaVik.BusinessEntity.CdMRouteCodeDefinition objBE)
        {
            setUpdateActivateBasicParameters(objBE);
            Update();

        }

        private void setUpdateActivateBasicParameters(Melsabex.RALDERIA.EltaVik.BusinessEntity.CdMRouteCodeDefinition objBE)
        {
            m_htbUpdateParams.Add("@RouteCodeID", objBE.ID);
            m_htbUpdateParams.Add("@Active", objBE.Active);
            m_htbUpdateParams.Add("@EndEffectiveUserID", objBE.EndEffectiveUserID);
            m_htbUpdateParams.Add("@EndEffectiveDate", objBE.EndEffectiveDate);

        }

        public int Insert(Melsabex.RALDERIA.EltaVik.BusinessEntity.CdMRouteCodeDefinition objBE)
        {
            setInsertBasicParameters(objBE);
            return Insert();
        }

        /// <summary>
        /// The ID is not sent, and OriginCarrierID is sent even though setPropertiesBasic never
        /// reads it back.
        /// </summary>
        private void setInsertBasicParameters(Melsabex.RALDERIA.EltaVik.BusinessEntity.CdMRouteCodeDefinition objBE)
        {
            m_htbInsertParams.Add("@RouteCode", objBE.RouteCode);
            m_htbInsertParams.Add("@KingRoute", objBE.RouteKing);
            m_htbInsertParams.Add("@RouteDescription", objBE.Description);
            m_htbInsertParams.Add("@OriginPortName", objBE.OriginPortName);
            m_htbInsertParams.Add("@DestinationPortName", objBE.DestinationPortName);
            m_htbInsertParams.Add("@MarketID", objBE.MarketID);
            m_htbInsertParams.Add("@DestinationCountryCode", objBE.DestinationCountryCode);
            m_htbInsertParams.Add("@TransportationType", objBE.CDMTransportationType);
            m_htbInsertParams.Add("@OriginPortCodeHaulawayNumber", objBE.OriginPortCodeHaulawayNumber);
            m_htbInsertParams.Add("@OriginPortCode", objBE.OriginPortCode);
            m_htbInsertParams.Add("@DestinationRegionName", objBE.DestinationRegionName);
            m_htbInsertParams.Add("@ManufacturerID", objBE.ManufacturerID);
            m_htbInsertParams.Add("@UserID", objBE.CreatedUserID);
            m_htbInsertParams.Add("@OriginCarrierID", objBE.OriginCarrierID);

        }


        #endregion

    






        #region SQL Access

        /// <summary>
        /// Example: a message containing "duplicate key" becomes the route-code/manufacturer
        /// message, but "Duplicate" with a capital D does not match, because string.Contains
        /// compares ordinally. The new exception does not carry the original as an inner exception.
        /// Any other error is rethrown with throw ex, which keeps the exception object but restarts
        /// its stack trace here.
        /// </summary>
        private int Insert()
        {
            try
            {
                // Default database
                return (int)SqlData.RunSql("RALDERIA", "[CdM].[spRouteDefinitionInsert]", m_htbInsertParams, CommandType.StoredProcedure)["@RETURN_VALUE"];
            }
            catch (Exception ex)
            {
                if (ex.Message.Contains("duplicate"))
                {
                    throw new Exception("Error: Update NOT Saved! There is already an active definition for this Route Code/Manufacturer");
                }
                throw ex;
            }
            
        }

        private void Update()
        {
            // Throws before any database call when the key is missing, which happens only if
            // setUpdateActivateBasicParameters has not run.
            if (m_htbUpdateParams.ContainsKey("@RouteCodeID"))
                SqlData.RunSql("RALDERIA", "[CdM].[spRouteDefinitionUpdateActive]", m_htbUpdateParams, CommandType.StoredProcedure);
            else
                throw new Exception("Update() procedure requires @RouteCodeID which was not provided");
        }

        private IDataReader Select()
        {
            // Relies on getObjectInfo having added @RouteCodeID to the shared select table.
            if (m_htbSelectParams.ContainsKey("@RouteCodeID"))
                return (IDataReader)SqlData.GetData("RALDERIA", "[CdM].[spRouteDefinitionSelectByID]", m_htbSelectParams, (int)SqlData.ACTION_OPTIONS.RETURN_DR, CommandType.StoredProcedure, "");
            else
                throw new Exception("Select() procedure requires @RouteCodeID which was not provided");
        }
  
 
        




        #endregion

    }





}

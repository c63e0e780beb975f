/*
 * Looks up the origin and destination location IDs of a customer location leg by code, customer ID
 * and event date, using one stored procedure in the RALDERIA database. getObjectProperties adds
 * the three keys, and SelectRoute checks they are present, throwing a plain Exception otherwise.
 * setRouteProperties then copies the two IDs from each row and disposes the reader.
 */
using System;
using Melsabex.RALDERIA.EltaVik.BusinessEntity;
using Melsabex.Data;
using Melsabex.Transactions;
using System.Data.SqlClient;
using System.Data;
using Melsabex.Library;

namespace Melsabex.RALDERIA.EltaVik.DA
{
  public class CustomerLocationLeg : DABase
  {
    #region Constructor

    public CustomerLocationLeg() : base () {}

    #endregion

    #region Public Methods

    public void getObjectProperties(string strCode, int intCustomerID, DateTime dtmEventDate, Melsabex.RALDERIA.EltaVik.BusinessEntity.CustomerLocationLeg objCustomerLocationLeg)
    {
      m_htbSelectParams.Add("@Code", strCode);
      m_htbSelectParams.Add("@CustomerID", intCustomerID);
      m_htbSelectParams.Add("@EventDate", dtmEventDate);

      using (IDataReader drdInfo = this.SelectRoute())
      {
        this.setRouteProperties(drdInfo, objCustomerLocationLeg);
      }
    }

    #endregion

    #region Private Methods

    private IDataReader SelectRoute()
    {
      if (m_htbSelectParams.ContainsKey("@Code") && m_htbSelectParams.ContainsKey("@CustomerID") && m_htbSelectParams.ContainsKey("@EventDate"))
        return (IDataReader)SqlData.GetData("RALDERIA", "[dbo].[spCustomerLocationRouteLegSelectByCodeAndCustomerIDAndEventDate]", m_htbSelectParams, (int)SqlData.ACTION_OPTIONS.RETURN_DR, CommandType.StoredProcedure, "CustomerLocationRouteLeg");
      else
        throw new Exception("@Code, @CustomerID and @EventDate must be set when calling the fetch procedure");
    }

    /// <summary>
    /// With several rows the last row's IDs remain; with none the entity keeps its prior values.
    /// </summary>
    private void setRouteProperties(IDataReader drdInfo, Melsabex.RALDERIA.EltaVik.BusinessEntity.CustomerLocationLeg objCustomerLocationLeg)
    {
      using (drdInfo)
      {
        while (drdInfo.Read())
        {
          objCustomerLocationLeg.OriginLocationID = drdInfo.ReplaceNull<int>("fdOriginLocationID");
          objCustomerLocationLeg.DestinationLocationID = drdInfo.ReplaceNull<int>("fdDestinationLocationID");
        }
      }
    }

    #endregion
  }
}

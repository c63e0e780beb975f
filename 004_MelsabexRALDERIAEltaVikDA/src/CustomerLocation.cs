/*
 * Loads a customer-location mapping from the RALDERIA database into a CustomerLocation entity. The
 * lookup key is customer plus location ID, customer plus customer location code, or customer plus
 * SPLC. Each public overload adds its two keys to the select table inherited from DABase. Its
 * private query method then checks both keys are present before running the procedure, and throws
 * a plain Exception if not. All three paths end in setBasicSelectProperties, which copies each row
 * into the entity and disposes the reader. Every overload adds @CustomerID without clearing, so a
 * second lookup on one instance throws on the duplicate key.
 */
using System;
using System.Linq;
using Melsabex.RALDERIA.EltaVik.BusinessEntity;
using Melsabex.Data;
using Melsabex.Transactions;
using System.Data.SqlClient;
using System.Data;
using Melsabex.Library;

namespace Melsabex.RALDERIA.EltaVik.DA
{
  public class CustomerLocation : DABase
  {
    #region Constructor

    public CustomerLocation() : base () {}

    #endregion

    #region Public Methods

    /// <summary>
    /// Looks up by customer ID and location ID; the entity comes last in this overload only.
    /// </summary>
    public void getObjectProperties(int intCustomerID, int intLocationID, Melsabex.RALDERIA.EltaVik.BusinessEntity.CustomerLocation objCustomerLocation)
    {
      m_htbSelectParams.Add("@CustomerID", intCustomerID);
      m_htbSelectParams.Add("@LocationID", intLocationID);

      using (IDataReader drdInfo = this.Select())
      {
        this.setBasicSelectProperties(drdInfo, objCustomerLocation);
      }
    }

    /// <summary>
    /// This overload and the next differ only in parameter order. Entity, int, string looks up by
    /// location code; entity, string, int looks up by SPLC.
    /// </summary>
    public void getObjectProperties(Melsabex.RALDERIA.EltaVik.BusinessEntity.CustomerLocation objCustomerLocation, int intCustomerID, string strLocationCode)
    {
      m_htbSelectParams.Add("@CustomerLocationCode", strLocationCode);
      m_htbSelectParams.Add("@CustomerID", intCustomerID);

      using (IDataReader drdInfo = this.SelectByCodeAndCustomerID())
      {
        this.setBasicSelectProperties(drdInfo, objCustomerLocation);
      }
    }

    public void getObjectProperties(Melsabex.RALDERIA.EltaVik.BusinessEntity.CustomerLocation objCustomerLocation, string strLocationSPLC, int intCustomerID)
    {
      m_htbSelectParams.Add("@CustomerSPLC", strLocationSPLC);
      m_htbSelectParams.Add("@CustomerID", intCustomerID);

      using (IDataReader drdInfo = this.SelectBySPLCAndCustomerID())
      {
        this.setBasicSelectProperties(drdInfo, objCustomerLocation);
      }
    }

    #endregion

    #region Private Methods

    /// <summary>
    /// The guard checks only that the keys are present. Any other keys left in the table are sent
    /// to the procedure as well.
    /// </summary>
    private IDataReader Select()
    {
      if (m_htbSelectParams.ContainsKey("@CustomerID") && m_htbSelectParams.ContainsKey("@LocationID"))
        return (IDataReader)SqlData.GetData("RALDERIA", "[dbo].[spCustomerLocationFetchByCustomerIDLocationID]", m_htbSelectParams, (int)SqlData.ACTION_OPTIONS.RETURN_DR, CommandType.StoredProcedure, "tbCustomerLocation");
      else
        throw new Exception("@CustomerID and @LocationID must be set when calling the fetch procedure");
    }

    /// <summary>
    /// Uses GetDataReader, unlike Select, which goes through GetData with a table name and a cast.
    /// </summary>
    private IDataReader SelectByCodeAndCustomerID()
    {
      if (m_htbSelectParams.ContainsKey("@CustomerID") && m_htbSelectParams.ContainsKey("@CustomerLocationCode"))
        return SqlData.GetDataReader("RALDERIA", "[dbo].[spCustomerLocationSelectByCustomerLocationCode]", m_htbSelectParams, CommandType.StoredProcedure);
      else
        throw new Exception("@CustomerID and @CustomerLocationCode must be set when calling the  procedure");
    }

    private IDataReader SelectBySPLCAndCustomerID()
    {
      if (m_htbSelectParams.ContainsKey("@CustomerID") && m_htbSelectParams.ContainsKey("@CustomerSPLC"))
        return SqlData.GetDataReader("RALDERIA", "[dbo].[spCustomerLocationSelectByCustomerSPLC]", m_htbSelectParams, CommandType.StoredProcedure);
      else
        throw new Exception("@CustomerID and @CustomerSPLC must be set when calling the  procedure");
    }

    /// <summary>
    /// With several rows the last row's values remain. With none the entity keeps its prior values.
    /// The reader is disposed here as well as by the caller.
    /// </summary>
    private void setBasicSelectProperties(IDataReader drdInfo, Melsabex.RALDERIA.EltaVik.BusinessEntity.CustomerLocation objCustomerLocation)
    {
      using (drdInfo)
      {
        while (drdInfo.Read())
        {
          objCustomerLocation.CustomerID = drdInfo.ReplaceNull<int>("fdCustomerID");
          objCustomerLocation.LocationID = drdInfo.ReplaceNull<int>("fdLocationID");
          objCustomerLocation.CustomerLocationCode = drdInfo.ReplaceNull<string>("fdCustomerLocationCode");
          objCustomerLocation.CustomerSPLC = drdInfo.ReplaceNull<string>("fdCustomerSPLC");
          objCustomerLocation.CustomerLocationCode2 = drdInfo.ReplaceNull<string>("fdCustomerLocationCode2");
          objCustomerLocation.RampCode = drdInfo.ReplaceNull<string>("fdRampCode");
          objCustomerLocation.AutoYardArrive = drdInfo.ReplaceNull<bool>("fdAutoYardArrive");
          objCustomerLocation.ClearCustoms = drdInfo.ReplaceNull<bool>("fdClearCustoms");
          objCustomerLocation.ClearCustomsType = drdInfo.ReplaceNull<string>("fdClearCustomsType");
          objCustomerLocation.ExcludeDepartureLocationValidation = drdInfo.ReplaceNull<bool>("fdExcludeDepartureLocationValidation");
          objCustomerLocation.CustomerLocationID = drdInfo.ReplaceNull<int>("fdCustomerLocationID");
          objCustomerLocation.PlantCode = drdInfo.ReplaceNull<string>("fdPlantCode");
          objCustomerLocation.CustomerLocationCodeOverride = drdInfo.ReplaceNull<string>("fdCustomerLocationCodeOverride");
          objCustomerLocation.CustomerSPLCOverride = drdInfo.ReplaceNull<string>("fdCustomerSPLCOverride");
          objCustomerLocation.CustomerRampCodeOverride = drdInfo.ReplaceNull<string>("fdCustomerRampCodeOverride");
        }
      }
    }

    #endregion
  }
}

/*
 * Loads carrier records from stored procedures in the RALDERIA database into a Carrier entity. A
 * carrier can be looked up by ID, by SCAC, or as the default carrier for a transportation mode and
 * an origin/destination route. Each lookup puts its keys into the select table inherited from
 * DABase, opens a reader and passes every row to setBasicProperties. SelectAll instead returns the
 * open reader, which the caller must read and dispose. No lookup clears the table before adding to
 * it, so repeating a lookup on one instance throws on a duplicate key from Hashtable.Add.
 */
using System.Collections;
using System.Linq;
using System.Data.SqlClient;
using Melsabex.RALDERIA.EltaVik.BusinessEntity;
using Melsabex.Data;
using System.Data;
using System.Transactions;
using Melsabex.Transactions;
using Melsabex.Library;

namespace Melsabex.RALDERIA.EltaVik.DA
{
  public class Carrier : DABase
  {
     #region Constructor

     public Carrier()
     {}

     #endregion

     #region Public Methods

     /// <summary>
     /// If the procedure returns no row, the entity keeps its prior values. If it returns several
     /// rows, the last row read wins.
     /// </summary>
     public void Select(int intCarrierID, Melsabex.RALDERIA.EltaVik.BusinessEntity.Carrier objProperties)
      {
      m_htbSelectParams.Add("@CarrierID", intCarrierID);

      using (IDataReader drdInfo = this.Select())
      {
        while (drdInfo.Read())
        {
          this.setBasicProperties(drdInfo, objProperties);
        }
      }
     }

     /// <summary>
     /// This takes two round trips. The route procedure's return value gives a carrier ID, which is
     /// then loaded as in Select(int, ...). The returned ID is used as is, with no check.
     /// </summary>
     public void SelectDefaultBasedOnRoute(int intTransportationModeID, int intOriginLocationID, int intDestinationLocationID, Melsabex.RALDERIA.EltaVik.BusinessEntity.Carrier objProperties)
     {
      m_htbSelectParams.Add("@TransportationModeID", intTransportationModeID);
      m_htbSelectParams.Add("@OriginLocationID", intOriginLocationID);
      m_htbSelectParams.Add("@DestinationLocationID", intDestinationLocationID);

      int intCarrierID = SelectDefaultCarrierID();

      // The private Select passes the whole table to spCarrierSelectByCarrierID, so without this
      // Clear the three route keys would go along with @CarrierID.
      m_htbSelectParams.Clear();

      m_htbSelectParams.Add("@CarrierID", intCarrierID);

      using (IDataReader drdInfo = this.Select())
      {
        while (drdInfo.Read())
        {
          this.setBasicProperties(drdInfo, objProperties);
        }
      }
     }

     /// <summary>
     /// The cast unboxes the return value and needs it to be a boxed int. A missing or null entry
     /// makes the cast throw.
     /// </summary>
     private int SelectDefaultCarrierID()
     {
      int intCarrierID;

      Hashtable htbResult = SqlData.RunSql("RALDERIA", "[dbo].[spCarrierSelectDefaultByTransportationModeOriginDestination]", m_htbSelectParams, CommandType.StoredProcedure);

      intCarrierID = (int)htbResult["@RETURN_VALUE"];

      return intCarrierID;
     }

     /// <summary>
     /// This sets all nine fields from a single row. It is called once per row, so later rows
     /// overwrite earlier ones.
     /// </summary>
     public void setBasicProperties(IDataReader drdInfo, Melsabex.RALDERIA.EltaVik.BusinessEntity.Carrier objProperties)
     {
      objProperties.CarrierID = drdInfo.ReplaceNull<int>("fdCarrierID");

      objProperties.Address = drdInfo.ReplaceNull<string>("fdAddress");
      objProperties.CarrierName = drdInfo.ReplaceNull<string>("fdCarrierName");
      objProperties.City = drdInfo.ReplaceNull<string>("fdCity");
      objProperties.Country = drdInfo.ReplaceNull<string>("fdCountry");
      objProperties.Description = drdInfo.ReplaceNull<string>("fdDescription");
      objProperties.SCAC = drdInfo.ReplaceNull<string>("fdSCAC");
      objProperties.State = drdInfo.ReplaceNull<string>("fdState");
      objProperties.ZIP = drdInfo.ReplaceNull<string>("fdZIP");
     }

     public void SelectBySCAC(string strSCAC, Melsabex.RALDERIA.EltaVik.BusinessEntity.Carrier objProperties)
     {
      m_htbSelectParams.Add("@SCAC", strSCAC);

      using (IDataReader drdInfo = this.SelectBySCAC())
      {
        while (drdInfo.Read())
        {
          this.setBasicProperties(drdInfo, objProperties);
        }
      }
     }

     #region SelectAll

     /// <summary>
     /// No parameters are sent. The caller owns the returned reader and must dispose it.
     /// </summary>
     public IDataReader SelectAll()
     {
      return SqlData.GetData("RALDERIA", "[dbo].[spCarrierSelectAllCarriers]", null, (int)SqlData.ACTION_OPTIONS.RETURN_DR, CommandType.StoredProcedure, "") as IDataReader;
     }

     #endregion

     #endregion

     #region Private Methods

     #region Select

     /// <summary>
     /// Sends whatever the select table holds. Callers dispose the reader through their using
     /// blocks.
     /// </summary>
     private IDataReader Select()
     {
      return (IDataReader)SqlData.GetData("RALDERIA", "[dbo].[spCarrierSelectByCarrierID]", m_htbSelectParams, (int)SqlData.ACTION_OPTIONS.RETURN_DR, CommandType.StoredProcedure, "");
     }

     private IDataReader SelectBySCAC()
     {
      return (IDataReader)SqlData.GetData("RALDERIA", "[dbo].[spCarrierSelectBySCAC]", m_htbSelectParams, (int)SqlData.ACTION_OPTIONS.RETURN_DR, CommandType.StoredProcedure, "");
     }

     #endregion

     #endregion
  }
}

/*
 * Reads, inserts and updates customer records in the RALDERIA database through stored procedures,
 * moving values between a Customer entity and reader columns or procedure return values. It keeps
 * its own four parameter tables rather than deriving from DABase. A lookup by customer code first
 * fetches the ID from a procedure's return value and then reuses the lookup by ID. An insert takes
 * the new ID from the return value and writes it back to the entity. Parameters go in through
 * Hashtable.Add and are not cleared after a call, so repeating a call on one instance throws on a
 * duplicate key.
 */
using System.Linq;
using Melsabex.RALDERIA.EltaVik.BusinessEntity;
using Melsabex.Data;
using Melsabex.Transactions;
using System.Data.SqlClient;
using System.Collections;
using System.Data;
using Melsabex.Library;


namespace Melsabex.RALDERIA.EltaVik.DA
{
  public class Customer
  {
    private Hashtable m_htbUpdateParams;
    private Hashtable m_htbInsertParams;
    private Hashtable m_htbSelectParams;
    private Hashtable m_htbRemoveParams;

    public Customer()
    {
      m_htbUpdateParams = new Hashtable();
      m_htbInsertParams = new Hashtable();
      m_htbSelectParams = new Hashtable();
      m_htbRemoveParams = new Hashtable();
    }

    public void getObjectInfo(int intCustomerID, Melsabex.RALDERIA.EltaVik.BusinessEntity.Customer objCustomer)
    {
      m_htbSelectParams.Add("@CustomerID", intCustomerID);

      using (IDataReader drdCustomer = this.Select())
      {
        this.setPropertiesBasic(drdCustomer, objCustomer);
      }
    }

    public void getObjectInfo(string strCustomerCode, Melsabex.RALDERIA.EltaVik.BusinessEntity.Customer objCustomer)
    {
      m_htbSelectParams.Add("@CustomerCode", strCustomerCode);

      int intCustomerID = SelectByCustomerCode();

      if (intCustomerID != 0)
      {
        // Removes @CustomerCode so that spCustomerSelectByCustomerID receives only @CustomerID.
        m_htbSelectParams.Clear();

        // Setting the ID before the load means the entity has it even if the load finds no row. If
        // a row is found, the load sets it again from fdCustomerID.
        objCustomer.setCustomerID(intCustomerID);

        getObjectInfo(intCustomerID, objCustomer);
      }
    }

    /// <summary>
    /// Takes over the reader and disposes it. It reads every row, so with several rows the last one
    /// wins, and with none the entity is unchanged.
    /// </summary>
    private void setPropertiesBasic(IDataReader drdInfo, Melsabex.RALDERIA.EltaVik.BusinessEntity.Customer objCustomer)
    {
      using (drdInfo)
      {
        while (drdInfo.Read())
        {
          objCustomer.Active = drdInfo.ReplaceNull<bool>("fdActive");
          objCustomer.AcuityCustomerNumber = drdInfo.ReplaceNull<string>("fdAcuityCustomerNumber");
          objCustomer.CustomerCode = drdInfo.ReplaceNull<string>("fdCustomerCode");
          objCustomer.CustomerName = drdInfo.ReplaceNull<string>("fdCustomerName");
          objCustomer.Description = drdInfo.ReplaceNull<string>("fdDescription");
          objCustomer.PrivilegeID = drdInfo.ReplaceNull<int>("fdPrivilegeID");
          objCustomer.setCustomerID(drdInfo.ReplaceNull<int>("fdCustomerID"));
        }
      }
    }

    /// <summary>
    /// The ID is the return value of spCustomerInsert. For example, if the procedure returns 42,
    /// the entity's ID becomes 42 and 42 is returned.
    /// </summary>
    public int Insert(Melsabex.RALDERIA.EltaVik.BusinessEntity.Customer objCustomer)
    {
      this.setInsertBasicParameters(objCustomer);

      int intCustomerID = this.Insert();

      objCustomer.setCustomerID(intCustomerID);

      return intCustomerID;
    }

    private void setInsertBasicParameters(Melsabex.RALDERIA.EltaVik.BusinessEntity.Customer objCustomer)
    {
      m_htbInsertParams.Add("@Active", objCustomer.Active.ToDBNull<bool>());
      m_htbInsertParams.Add("@AcuityCustomerNumber", objCustomer.AcuityCustomerNumber.ToDBNull<string>());
      m_htbInsertParams.Add("@CustomerCode", objCustomer.CustomerCode.ToDBNull<string>());
      m_htbInsertParams.Add("@CustomerName", objCustomer.CustomerName.ToDBNull<string>());
      m_htbInsertParams.Add("@Description", objCustomer.Description.ToDBNull<string>());
      m_htbInsertParams.Add("@PrivilegeID", objCustomer.PrivilegeID.ToDBNull<int>());
    }

    public void Update(Melsabex.RALDERIA.EltaVik.BusinessEntity.Customer objCustomer)
    {
      this.setBasicUpdateProperties(objCustomer);

      this.Update();
    }

    private void setBasicUpdateProperties(Melsabex.RALDERIA.EltaVik.BusinessEntity.Customer objCustomer)
    {
      m_htbUpdateParams.Add("@CustomerID", objCustomer.CustomerID);
      m_htbUpdateParams.Add("@Active", objCustomer.Active.ToDBNull<bool>());
      m_htbUpdateParams.Add("@AcuityCustomerNumber", objCustomer.AcuityCustomerNumber.ToDBNull<string>());
      m_htbUpdateParams.Add("@CustomerCode", objCustomer.CustomerCode.ToDBNull<string>());
      m_htbUpdateParams.Add("@CustomerName", objCustomer.CustomerName.ToDBNull<string>());
      m_htbUpdateParams.Add("@Description", objCustomer.Description.ToDBNull<string>());
      m_htbUpdateParams.Add("@PrivilegeID", objCustomer.PrivilegeID.ToDBNull<int>());
    }

    #region SQL Calls

    private IDataReader Select()
    {
      return (IDataReader)SqlData.GetData("RALDERIA", "[dbo].[spCustomerSelectByCustomerID]", m_htbSelectParams, (int)SqlData.ACTION_OPTIONS.RETURN_DR, CommandType.StoredProcedure, "tbCustomer");
    }

    private int SelectByCustomerCode()
    {
      int intCustomerID;

      Hashtable htbResult = SqlData.RunSql("RALDERIA", "[dbo].[spFetchCustomerIDByCustomerCode]", m_htbSelectParams, CommandType.StoredProcedure);

      intCustomerID = (int)htbResult["@RETURN_VALUE"];

      return intCustomerID;
    }

    private int Insert()
    {
      int intCustomerID;

      Hashtable htbResult = SqlData.RunSql("RALDERIA", "[dbo].[spCustomerInsert]", m_htbInsertParams, CommandType.StoredProcedure);

      intCustomerID = (int)htbResult["@RETURN_VALUE"];

      return intCustomerID;
    }

    private int Update()
    {
      int intCustomerID;

      Hashtable htbResult = SqlData.RunSql("RALDERIA", "[dbo].[spCustomerUpdateByCustomerID]", m_htbUpdateParams, CommandType.StoredProcedure);

      intCustomerID = (int)htbResult["@RETURN_VALUE"];

      return intCustomerID;
    }

    #endregion
  }
}

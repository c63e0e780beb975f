/*
 * Returns an open reader over a customer's currency rows, filtered by the active flag; the caller
 * must dispose it.
 */
using System.Data.SqlClient;
using System.Data;

using Melsabex.Data;

namespace Melsabex.RALDERIA.EltaVik.DA
{
  public class CustomerCurrency : DABase
  {
    #region Public Methods

    /// <summary>
    /// Clearing first lets one instance serve repeated calls without duplicate-key errors.
    /// </summary>
    public IDataReader Select(int intCustomerID, bool blnActive)
    {
      m_htbSelectParams.Clear();

      m_htbSelectParams.Add("@CustomerID", intCustomerID);
      m_htbSelectParams.Add("@Active", blnActive);

      return SqlData.GetDataReader("RALDERIA", "[dbo].[spCustomerCurrencySelect]", m_htbSelectParams, CommandType.StoredProcedure);
    }

    #endregion
  }
}

using System.Linq;
using System.Collections;
using Melsabex.RALDERIA.EltaVik.BusinessEntity;
using Melsabex.Data;
using Melsabex.Transactions;
using System.Data.SqlClient;
using Melsabex.Library;

namespace Melsabex.RALDERIA.EltaVik.DA
{
  /// <summary>
  ///Base of the data access layer.
  ///Data Access code = Database calls
  ///any classes and object added that is about moving data to and from the database
  ///will be kept in the DA layer.
  /// </summary>
  #region Abstracts
  public abstract class DABase
  {
    /// <summary>
    /// Subclasses fill these tables with Add. Where a method does not clear its table first, the
    /// instance is single-use per parameter name.
    /// </summary>
    protected Hashtable m_htbUpdateParams;
    protected Hashtable m_htbInsertParams;
    protected Hashtable m_htbSelectParams;
    protected Hashtable m_htbRemoveParams;
    
    /// <summary>
    /// Creates empty tables so that subclasses can Add without null checks.
    /// </summary>
    public DABase()
    {
      m_htbUpdateParams = new Hashtable();
      m_htbInsertParams = new Hashtable();
      m_htbSelectParams = new Hashtable();
      m_htbRemoveParams = new Hashtable();
    }
  }
  #endregion
}

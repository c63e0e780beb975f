/*
 * Creates a waybill invoice file record for a customer and bulk loads that file's invoice lines
 * from XML text, returning the procedure's per-row results.
 */
using System.Collections.Generic;
using System.Linq;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.Common;
using Melsabex.Transactions;
using System.Transactions;
using Melsabex.RALDERIA.EltaVik.DA;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
  public class VehicleWayBillInvoice
  {
    /// <summary>
    /// The returned value is the new file row's ID, the same kind of key UploadInvoiceFileData
    /// takes as fileID.
    /// </summary>
    public static int CreateFile(int userID, string fileName, int customerID)
    {
      int fileID = 0;
      using (RALDERIAEntities _context = new RALDERIAEntities())
      {
        fileID = _context.spWayBillInvoiceFileInsert(fileName, userID, customerID).FirstOrDefault().To<int>();
      }

      return fileID;
    }

    public static List<spWayBillVehicleInvoiceBulkInsert_Result> UploadInvoiceFileData(int fileID, string xmlFileInfo)
    {
      using (RALDERIAEntities _context = new RALDERIAEntities())
      {
        // The whole XML document goes to the database in one call, and ToList reads the results
        // before the context closes.
        return _context.spWayBillVehicleInvoiceBulkInsert(xmlFileInfo, fileID).ToList();
      }
    }
  
  }
}

/*
 * Returns the RFID status rows from RFID_spStatusSelectAll, passing showInactive through and
 * building the list before the context is disposed.
 */
using System.Collections.Generic;
using System.Linq;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
   public class RFIDStatus
    {
       public static List<Melsabex.RALDERIA.EltaVik.Entity.RFID_spStatusSelectAll_Result> SelectAll(bool showInactive)
       {
           using (var context = new Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities())
           {
               return context.RFID_spStatusSelectAll(showInactive).ToList();
           }
       }
    }
}

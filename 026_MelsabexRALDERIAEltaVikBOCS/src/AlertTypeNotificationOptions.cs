/*
 * Fetches the single notification option row for an alert type code and an optional customer, and
 * returns null when the procedure yields no row.
 */
using System.Linq;
using Melsabex.RALDERIA.EltaVik.Entity;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class AlertTypeNotificationOptions
    {
        public static spAlertTypeNotificationOptionFetchByAlertType_Result Fetch(int? customerId, string alertTypeCode)
        {
            using (var dm = new EntityDataModel.RALDERIAEntities())
            {
                return dm.spAlertTypeNotificationOptionFetchByAlertType(customerId, alertTypeCode).FirstOrDefault();
            }
        }
    }
}

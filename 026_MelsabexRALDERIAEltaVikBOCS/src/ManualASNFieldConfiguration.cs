/*
 * Fetches, for one customer ID, the manual ASN field configuration rows and the default hold rows,
 * each through its own stored procedure. Each method uses a short-lived context and returns a
 * materialized list, so results stay readable after disposal.
 */
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using System.Collections.Generic;
using System.Linq;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class ManualASNFieldConfiguration
    {
        public static List<spManualASNFieldConfigurationFetchByCustomerID_Result> FetchAllByCustomerID(int customerID)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                return context.spManualASNFieldConfigurationFetchByCustomerID(customerID).ToList();
            }
        }

        public static List<spManualASNUploadCustomerDefaultHoldFetchByCustomerID_Result> FetchHoldsByCustomerID(int customerID)
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                return context.spManualASNUploadCustomerDefaultHoldFetchByCustomerID(customerID).ToList();
            }
        }

    }
}

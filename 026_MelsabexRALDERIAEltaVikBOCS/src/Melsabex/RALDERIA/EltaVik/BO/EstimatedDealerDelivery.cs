/*
 * Returns estimated dealer delivery rows for a date range by calling one stored procedure with the
 * two dates and a fixed set of code values.
 */
#region

using System;
using System.Collections.Generic;
using System.Linq;

#endregion

namespace Melsabex.RALDERIA.EltaVik.BO
{
    public class EstimatedDealerDelivery
    {
        public static List<Entity.spEstimatedDealerDelivery_Result> Select(DateTime rangeStart, DateTime rangeEnd)
        {
            using (var dm = new EntityDataModel.RALDERIAEntities())
            {
                // These codes are constants sent as strings, so callers cannot change them; the
                // last one is a comma-separated list of status codes.
                const string originLocationCoalesceToVIP = "1";
                const string originLocationCoalesceToCustomer = "137";
                const string shipmentStatusCoalesceToDelivered = "4";
                const string destinationLocationCoalesceToCustomer = "137";
                const string wagonDestinationCoalesceToDelivered = "5";

                const string shipmentActiveStatusList = "1,2,4,6,9";

                return dm.spEstimatedDealerDelivery(rangeStart, rangeEnd, originLocationCoalesceToVIP,
                    originLocationCoalesceToCustomer, shipmentStatusCoalesceToDelivered, destinationLocationCoalesceToCustomer, wagonDestinationCoalesceToDelivered, shipmentActiveStatusList).ToList();
            }
        }
    }
}

/*
 * Named list of TransportationLegTransitTime objects that has only the behavior it inherits from
 * List.
 */
using System.Collections.Generic;

namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    public class TransportationLegTransitTimeList:List<TransportationLegTransitTime>
    {
        public TransportationLegTransitTimeList():base()
        {
        }
    }
}

/*
 * Named list of TransportationMode objects that adds nothing to List's behavior.
 */
using System.Collections.Generic;

namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    public class TransportationModeList:List<TransportationMode>
    {
        public TransportationModeList():base()
        {
        }
    }
}

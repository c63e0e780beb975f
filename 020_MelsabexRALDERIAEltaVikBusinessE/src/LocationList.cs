/*
 * Named list of Location objects that adds nothing to List's behavior.
 */
using System.Collections.Generic;

namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    public class LocationList:List<Location>
    {
        public LocationList():base()
        {

        }
    }
}

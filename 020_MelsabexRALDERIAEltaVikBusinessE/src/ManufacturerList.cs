/*
 * Named list of Manufacturer objects that adds no members beyond List.
 */
using System.Collections.Generic;

namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    public class ManufacturerList:List<Manufacturer>
    {
        public ManufacturerList():base()
        {

        }
    }
}

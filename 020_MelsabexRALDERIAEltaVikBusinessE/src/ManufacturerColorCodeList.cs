/*
 * Named list of ManufacturerColorCode objects that behaves exactly like its List base.
 */
using System.Collections.Generic;

namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    public class ManufacturerColorCodeList:List<ManufacturerColorCode>
    {
        public ManufacturerColorCodeList():base()
        {

        }
    }
}

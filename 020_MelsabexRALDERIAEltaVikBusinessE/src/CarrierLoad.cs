/*
 * Subclass of Load that adds no members, only a parameterless constructor.
 */
namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    public class CarrierLoad : Load
    {
        public CarrierLoad() { }
    }
}

/*
 * Declares GarvatixLoad, a subclass of Load that adds no members.
 */
namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    public class GarvatixLoad : Load
    {
    }
}

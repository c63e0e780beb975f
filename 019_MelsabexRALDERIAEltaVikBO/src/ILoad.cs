namespace Melsabex.RALDERIA.EltaVik.BO
{
    /// <summary>
    /// A load business object. Nothing calls a load through this interface, so it names no members.
    /// </summary>
    public interface ILoad
    {
    }
}

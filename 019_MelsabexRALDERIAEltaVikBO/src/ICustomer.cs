namespace Melsabex.RALDERIA.EltaVik.BO
{
    /// <summary>
    /// A customer business object. Nothing calls a customer through this interface, so it names no members.
    /// </summary>
    public interface ICustomer
    {
    }
}

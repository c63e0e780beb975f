namespace Melsabex.RALDERIA.EltaVik.BO
{
    /// <summary>
    /// A customer business object: its properties and their save.
    /// </summary>
    public interface ICustomer
    {
        Melsabex.RALDERIA.EltaVik.BusinessEntity.Customer Properties { get; set; }
        void Save();
    }
}

using System.Collections.Generic;

namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    /// <summary>
    /// Collection class for CustomerCurrency business entity
    /// </summary>
    public class CustomerCurrencyList : List<CustomerCurrency>
    {
    }
}

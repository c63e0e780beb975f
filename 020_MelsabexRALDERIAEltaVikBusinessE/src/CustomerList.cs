/*
 * Named List<Customer> with no added members or behaviour.
 */
using System.Collections.Generic;

namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    public class CustomerList : List<Customer>
    {
    }
}

/*
 * Declares an internal class in this namespace that has no members, fields or behavior.
 */
using System.Data.Objects;
using Melsabex.Transactions;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.BO;


namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    class LocationAccessorization
    {
    }
}

/*
 * Returns every row of spCustomerOptionActionSelect as a list. ToList reads the rows before the
 * entity context is disposed.
 */
using System.Collections.Generic;
using System.Linq;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.Entity;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class CustomerOptionAction
    {
        public static List<spCustomerOptionActionSelect_Result> SelectAll()
        {
            using (var db = new RALDERIAEntities())
                return db.spCustomerOptionActionSelect().ToList();
        }
    }
}

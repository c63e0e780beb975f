/*
 * Plain list of planned carrier rule entities, filled by the maintenance class's rule query.
 */
using System.Collections.Generic;
using System.Transactions;
using Melsabex.RALDERIA.EltaVik.BusinessEntity;


namespace Melsabex.RALDERIA.EltaVik.BO
{
    public class PlannedCarrierRuleCollection : List<Melsabex.RALDERIA.EltaVik.BusinessEntity.PlannedCarrierRule>
    {
        public PlannedCarrierRuleCollection()
            : base()
        {

        }
    }
}

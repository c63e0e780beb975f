/*
 * Wraps one planned carrier rule entity and sends loading, saving and deleting to a new
 * data-access object on each call. Constructing by ID loads the rule into the held entity. Save
 * inserts when the ID is 0 and writes the new ID back; otherwise it saves the existing row.
 */
using Melsabex.RALDERIA.EltaVik.BusinessEntity;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    public class PlannedCarrierRule
    {
        private Melsabex.RALDERIA.EltaVik.BusinessEntity.PlannedCarrierRule m_objBERule;

        public Melsabex.RALDERIA.EltaVik.BusinessEntity.PlannedCarrierRule Properties
        {
            get { return m_objBERule; }
            set { m_objBERule = value; }
        }

        #region Construction
        public PlannedCarrierRule()
        {
            m_objBERule = new Melsabex.RALDERIA.EltaVik.BusinessEntity.PlannedCarrierRule();
        }

        public PlannedCarrierRule(int intPlannedCarrierRuleID) : this()
        {
            Melsabex.RALDERIA.EltaVik.DA.PlannedCarrierRuleMaintenance objDA = new Melsabex.RALDERIA.EltaVik.DA.PlannedCarrierRuleMaintenance();
            // The chained this() call runs first, so Properties exists before the data layer fills
            // it.
            objDA.getRuleByID(intPlannedCarrierRuleID, Properties);
        }
        #endregion        
       
        #region Methods
        public void Save()
        {
            Melsabex.RALDERIA.EltaVik.DA.PlannedCarrierRuleMaintenance objDA = new Melsabex.RALDERIA.EltaVik.DA.PlannedCarrierRuleMaintenance();
            if (Properties.PlannedCarrierRuleID == 0)
            {
                Properties.PlannedCarrierRuleID = objDA.Insert(Properties);
            }            
            else
            {
                objDA.Save(Properties);
            }
        }

        public void Delete()
        {
            Melsabex.RALDERIA.EltaVik.DA.PlannedCarrierRuleMaintenance objDA = new Melsabex.RALDERIA.EltaVik.DA.PlannedCarrierRuleMaintenance();
            // The current ID is passed even when it is 0; nothing is checked before the data layer
            // is called.
            objDA.Delete(Properties.PlannedCarrierRuleID);
        }
        #endregion  
    }
}

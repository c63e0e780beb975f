/*
 * Holds a damage prevention survey type's nullable ID, name and description, with two protected
 * entity contexts that nothing in this class assigns.
 */
using Melsabex.SecurityManager.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{  
    public class dmgPrevSurveyType
    {
        protected RALDERIAEntities _ralderia;
        protected SecurityManagerEntities _securityManager;     
        
        //useful properties 
        public int? ID { get; set; }
        public string SurveyType { get; set; }
        public string Description { get; set; }
    }
}

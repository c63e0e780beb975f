/*
 * Reads every location type through one stored procedure, opening a fresh context per call and
 * materializing the rows with ToList before that context is disposed.
 */
using System.Linq;
using System.Collections.Generic;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.Entity;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class LocationType
    {
        #region Methods
        /// <summary>
        /// Gets all the Location Types
        /// </summary>
        /// <returns>List of Location Types</returns>
        public static List<spLocationTypeGetLocationType_Result> LookupValuesSelectAll()
        {
            using (RALDERIAEntities context = new RALDERIAEntities())
            {
                return context.spLocationTypeGetLocationType().ToList();
            }
        }
        #endregion
    }
}

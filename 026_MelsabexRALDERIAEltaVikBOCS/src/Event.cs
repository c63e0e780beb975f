/*
 * Returns every row from the event fetch-all stored procedure, opening a new entity context per
 * call and copying the results to a list before that context is disposed.
 */
using System.Collections.Generic;
using System.Linq;

using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.RALDERIA.EltaVik.Entity;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class Event
    {

        #region STATIC SELECT METHODS
        public static List<spEventFetchAll_Result> FetchAll()
        {
            using (RALDERIAEntities db = new RALDERIAEntities())
            {
                return db.spEventFetchAll().ToList();
            }
        }
        #endregion

    }
}

/*
 * Returns every time zone lookup row from a stored procedure. ToList reads the rows before the
 * context is disposed, so the list stays usable afterwards.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Entity = Melsabex.RALDERIA.EltaVik.Entity;
using EntityDataModel = Melsabex.RALDERIA.EltaVik.EntityDataModel;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class TimeZone
    {
        public static List<Melsabex.RALDERIA.EltaVik.Entity.spTimeZoneLookupSelectAll_Result> LookupValuesSelectAll()
        {
            using (var entities = new Melsabex.RALDERIA.EltaVik.EntityDataModel.RALDERIAEntities())
            {
                return entities.spTimeZoneLookupSelectAll().ToList();
            }
        }
    }
}

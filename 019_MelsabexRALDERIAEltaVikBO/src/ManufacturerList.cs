/*
 * List of manufacturers filled from one data-layer query keyed by user ID, copying only ID and
 * name from each row. SelectAll refills an existing list in place after clearing it. The static
 * FetchAll builds and returns a new list from the same query with the same row mapping.
 */
using System;
using System.Collections.Generic;
using System.Transactions;
using System.Data;
using System.Data.SqlClient;

using Melsabex.RALDERIA.EltaVik.BusinessEntity;
using Melsabex.Library;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    public class ManufacturerList : List<Melsabex.RALDERIA.EltaVik.BusinessEntity.Manufacturer>
    {
        #region Construction

        public ManufacturerList() : base()
        {
        }
        #endregion

        #region Population Methods

        public void SelectAll(Int32 intUserID)
        {
            // Clearing first makes a repeat call replace the contents instead of appending
            // duplicates.
            this.Clear();
            using (IDataReader dr = (IDataReader)Melsabex.RALDERIA.DA.Manufacturer.Fetch(intUserID,
                                                                       Melsabex.RALDERIA.DA.ResultSetType.FirehoseReadOnly))
            {
                while (dr.Read())
                {
                    Melsabex.RALDERIA.EltaVik.BusinessEntity.Manufacturer Manufacturer = new Melsabex.RALDERIA.EltaVik.BusinessEntity.Manufacturer();
                    Manufacturer.ManufacturerID = dr.ReplaceNull<int>("fdManufacturerID");
                    Manufacturer.ManufacturerName = dr.ReplaceNull<string>("fdManufacturerName");
                    Add(Manufacturer);
                }
            }
        }

        public static ManufacturerList FetchAll(Int32 intUserID)
        {
            // A fresh list needs no Clear. If the query throws, no list is returned at all, unlike
            // SelectAll, which leaves its list emptied.
            ManufacturerList objList = new ManufacturerList();

            using (IDataReader dr = (IDataReader)Melsabex.RALDERIA.DA.Manufacturer.Fetch(intUserID,
                                                                       Melsabex.RALDERIA.DA.ResultSetType.FirehoseReadOnly))
            {
                while (dr.Read())
                {
                    Melsabex.RALDERIA.EltaVik.BusinessEntity.Manufacturer Manufacturer = new Melsabex.RALDERIA.EltaVik.BusinessEntity.Manufacturer();
                    Manufacturer.ManufacturerID = dr.ReplaceNull<int>("fdManufacturerID");
                    Manufacturer.ManufacturerName = dr.ReplaceNull<string>("fdManufacturerName");

                    objList.Add(Manufacturer);
                }
            }

            return objList;
        }


        #endregion

    }
}

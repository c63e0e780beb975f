/*
 * Loads manufacturer color codes into the inherited list from data-layer readers. AndTypeSelectAll
 * and AndTypeSelectByManufacturerID map the same nine columns, including the manufacturer name and
 * the type description, and differ only in the query's filter. SelectAll instead produces one
 * entry per row that carries only a type ID and description, so it lists types rather than full
 * color codes. Each method clears the list before reading.
 */
using System;
using System.Data;

using Melsabex.RALDERIA.EltaVik.BusinessEntity;
using Melsabex.Library;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    public class ManufacturerColorCodeList : Melsabex.RALDERIA.EltaVik.BusinessEntity.ManufacturerColorCodeList
    {
        #region Construction
        public void AndTypeSelectAll(Int32 intUserID)
        {
            Clear();
            // The data-access object is created inline and not kept. The using block disposes the
            // reader even if a column read throws, in which case the entries added before the
            // failure stay in the list.
            using (IDataReader dr = (new DA.ManufacturerColorCode()).AndTypeSelectAll(intUserID))
            {
                while (dr.Read())
                {
                    Melsabex.RALDERIA.EltaVik.BusinessEntity.ManufacturerColorCode objBusinessEntity = new Melsabex.RALDERIA.EltaVik.BusinessEntity.ManufacturerColorCode();
                    objBusinessEntity.ManufacturerColorCodeID = dr.ReplaceNull<Int32>("fdManufacturerColorCodeID");
                    objBusinessEntity.ManufacturerID = dr.ReplaceNull<Int32>("fdManufacturerID");
                    objBusinessEntity.ManufacturerColorCodeTypeID = dr.ReplaceNull<Int32>("fdManufacturerColorCodeTypeID");
                    objBusinessEntity.ManufacturerName = dr.ReplaceNull<String>("fdManufacturerName");
                    objBusinessEntity.YearCode = dr.ReplaceNull<String>("fdYearCode");
                    objBusinessEntity.ColorCode = dr.ReplaceNull<String>("fdColorCode");
                    objBusinessEntity.Description = dr.ReplaceNull<String>("fdDescription");
                    objBusinessEntity.Color = dr.ReplaceNull<String>("fdColor");
                    // The type description comes from the column named fdType, not from a column
                    // matching the property name.
                    objBusinessEntity.ManufacturerColorCodeTypeDescription = dr.ReplaceNull<string>("fdType");
                    Add(objBusinessEntity);
                }
            }
        }
        public void AndTypeSelectByManufacturerID(Int32 intUserID, Int32 intManufacturerID)
        {
            Clear();
            // Same mapping as AndTypeSelectAll; the only difference is that the query also takes
            // the manufacturer ID as a filter.
            using (IDataReader dr = (new DA.ManufacturerColorCode()).AndTypeSelectByManufacturerID(intUserID, intManufacturerID))
            {
                while (dr.Read())
                {
                    Melsabex.RALDERIA.EltaVik.BusinessEntity.ManufacturerColorCode objBusinessEntity = new Melsabex.RALDERIA.EltaVik.BusinessEntity.ManufacturerColorCode();
                    objBusinessEntity.ManufacturerColorCodeID = dr.ReplaceNull<Int32>("fdManufacturerColorCodeID");
                    objBusinessEntity.ManufacturerID = dr.ReplaceNull<Int32>("fdManufacturerID");
                    objBusinessEntity.ManufacturerColorCodeTypeID = dr.ReplaceNull<Int32>("fdManufacturerColorCodeTypeID");
                    objBusinessEntity.ManufacturerName = dr.ReplaceNull<String>("fdManufacturerName");
                    objBusinessEntity.YearCode = dr.ReplaceNull<String>("fdYearCode");
                    objBusinessEntity.ColorCode = dr.ReplaceNull<String>("fdColorCode");
                    objBusinessEntity.Description = dr.ReplaceNull<String>("fdDescription");
                    objBusinessEntity.Color = dr.ReplaceNull<String>("fdColor");
                    objBusinessEntity.ManufacturerColorCodeTypeDescription = dr.ReplaceNull<string>("fdType");
                    Add(objBusinessEntity);
                }
            }
        }
        public void SelectAll()
        {
            Clear();
            using (IDataReader dr = (new DA.ManufacturerColorCode()).SelectAll())
            {
                while (dr.Read())
                {
                    Melsabex.RALDERIA.EltaVik.BusinessEntity.ManufacturerColorCode objBusinessEntity = new Melsabex.RALDERIA.EltaVik.BusinessEntity.ManufacturerColorCode();
                    // Only the two type fields are set here. ManufacturerColorCodeID,
                    // ManufacturerID and the text fields keep their defaults, so code reading
                    // these entries should rely on the type fields alone.
                    objBusinessEntity.ManufacturerColorCodeTypeID = dr.ReplaceNull<Int32>("fdManufacturerColorCodeTypeID");
                    objBusinessEntity.ManufacturerColorCodeTypeDescription = dr.ReplaceNull<string>("fdType");
                    base.Add(objBusinessEntity);
                }
            }
        }
        

        #endregion
    }
}

/*
 * Reads country data through stored-procedure calls on the RALDERIAEntities context: the static
 * lookup returns every lookup row, and the constructor fills one Country by ID. Each call opens
 * and disposes its own context, so no state is shared between calls.
 */
using System.Collections.Generic;
using System.Linq;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class Country
    {
        public int CountryID { get; set; }
        public string Name { get; set; }
        public string Abbreviation { get; set; }
        public bool StateRequired { get; set; }

        public static List<spCountryLookupSelectAll_Result> LookupValuesSelectAll()
        {
            using (RALDERIAEntities entDB = new RALDERIAEntities())
            {
                // ToList reads all rows while the context is still open, before the using block
                // disposes it.
                return entDB.spCountryLookupSelectAll().ToList();
            }
        }
        public Country(int countryID)
        {
            using (RALDERIAEntities entDB = new RALDERIAEntities())
            {
                dbo_spCountrySelectByID_Result record = entDB.dbo_spCountrySelectByID(countryID).FirstOrDefault();
                // If no row matches the ID, every property keeps its default: CountryID 0, Name
                // and Abbreviation null, StateRequired false.
                if (record != null)
                {
                    this.CountryID = record.fdCountryID;
                    this.Name = record.fdName;
                    this.Abbreviation = record.fdAbbreviation;
                    this.StateRequired = record.fdStateRequired;
                }
            }
        }
    }
}

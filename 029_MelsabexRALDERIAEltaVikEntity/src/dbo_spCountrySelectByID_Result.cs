/*
 * Country row: ID, name, abbreviation and a flag telling whether a state is required.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class dbo_spCountrySelectByID_Result
    {
        public int fdCountryID { get; set; }
        public string fdName { get; set; }
        public string fdAbbreviation { get; set; }
        public bool fdStateRequired { get; set; }
    }
}

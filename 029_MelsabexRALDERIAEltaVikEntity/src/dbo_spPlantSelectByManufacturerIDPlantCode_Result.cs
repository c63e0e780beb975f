/*
 * Bundles plant identifiers, two plant codes and a name as plain settable properties.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class dbo_spPlantSelectByManufacturerIDPlantCode_Result
    {
        public int fdPlantID { get; set; }
        public int fdManufacturerID { get; set; }
        public string fdPlantCode { get; set; }
        public string fdManufacturerPlantCode { get; set; }
        public string fdPlantName { get; set; }
        /// <summary>
        /// Nullable, so null means no location, which is distinct from a zero ID.
        /// </summary>
        public Nullable<int> fdLocationID { get; set; }
    }
}

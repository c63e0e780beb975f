/*
 * Holds a manufacturer ID and name, and the ID is a non-nullable int.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spManufacturerFetchByManufacturerName_Result
    {
        public int fdManufacturerID { get; set; }
        public string fdManufacturerName { get; set; }
    }
}

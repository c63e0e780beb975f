/*
 * Pairs a whole VIN string with a current location ID that may be null.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spVesselVoyageSelectVinsToBeClosed_Result
    {
        public Nullable<int> fdCurrentLocationID { get; set; }
        public string fdWholeVIN { get; set; }
    }
}

/*
 * Pairs an integer transportation mode ID with its text description.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class dbo_spTransportationModeSelect_Result
    {
        public int fdTransportationModeID { get; set; }
        public string fdDescription { get; set; }
    }
}

/*
 * Holds a park zone ID together with its description and park zone strings, and either string can
 * be null.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spParkZoneSelectByLocationID_Result
    {
        public int fdParkZoneID { get; set; }
        public string fdDescription { get; set; }
        public string fdParkZone { get; set; }
    }
}

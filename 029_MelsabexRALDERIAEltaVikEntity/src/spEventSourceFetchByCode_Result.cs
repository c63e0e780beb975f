/*
 * Plain data holder of three values; spEventSourceSelectByEventSource_Result has the same three
 * plus fdCreateDate.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spEventSourceFetchByCode_Result
    {
        public int fdEventSourceID { get; set; }
        public string fdEventSource { get; set; }
        public string fdDescription { get; set; }
    }
}

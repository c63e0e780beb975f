/*
 * Plain data holder for one event source row; fdCreateDate is a plain DateTime that reads
 * DateTime.MinValue when unset.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spEventSourceSelectByEventSource_Result
    {
        public int fdEventSourceID { get; set; }
        public string fdEventSource { get; set; }
        public string fdDescription { get; set; }
        public System.DateTime fdCreateDate { get; set; }
    }
}

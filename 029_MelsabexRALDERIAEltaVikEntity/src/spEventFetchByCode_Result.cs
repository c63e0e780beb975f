/*
 * Plain data holder for one event row; its value-type members are not Nullable, so an unset
 * fdActive reads false.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spEventFetchByCode_Result
    {
        public int fdEventID { get; set; }
        public string fdEvent { get; set; }
        public string fdDescription { get; set; }
        public System.DateTime fdCreateDate { get; set; }
        public bool fdActive { get; set; }
    }
}

/*
 * A partial class holding an int key and two string values, all settable; the strings may be null.
 */
namespace Melsabex.Enterprise.ECM.Entity
{
    using System;
    
    public partial class spFileSourceFetchByCode_Result
    {
        public int fdFileSourceID { get; set; }
        public string fdFileSourceName { get; set; }
        public string fdDescription { get; set; }
    }
}

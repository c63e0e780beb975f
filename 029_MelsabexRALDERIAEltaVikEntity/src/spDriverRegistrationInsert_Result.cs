/*
 * Holds an error string and a driver ID; fdDriverID reads 0 until it is set.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class spDriverRegistrationInsert_Result
    {
        public string fdError { get; set; }
        public int fdDriverID { get; set; }
    }
}

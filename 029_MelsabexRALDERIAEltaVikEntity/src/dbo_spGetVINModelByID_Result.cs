/*
 * Carries a single string value, fdVINModelName, which stays null until assigned.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    using System;
    
    public partial class dbo_spGetVINModelByID_Result
    {
        public string fdVINModelName { get; set; }
    }
}

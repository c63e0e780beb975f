/*
 * Pairs a transportation-mode id with its description. These are the same two fields that lead the
 * fetch-all row, without its active flag, create date or type.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spTransportationModeFetchByDescription_Result.cs
    /// </summary>
    public class spTransportationModeFetchByDescription_Result
    {
        #region Properties

        public int fdTransportationModeID
        {
            get;
            set;
        }
        public string fdDescription
        {
            get;
            set;
        }
        #endregion
    }
}

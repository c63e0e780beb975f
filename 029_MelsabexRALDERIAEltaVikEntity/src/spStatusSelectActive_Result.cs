/*
 * Pairs a status id with its description as two public auto-properties and nothing more.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spStatusSelectActive_Result.cs
    /// </summary>
    public class spStatusSelectActive_Result
    {
        #region Properties

        /// <summary>
        /// A plain int that defaults to 0 until it is assigned.
        /// </summary>
        public int fdStatusID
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

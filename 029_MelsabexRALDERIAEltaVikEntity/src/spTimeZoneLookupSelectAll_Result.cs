/*
 * Pairs a time-zone id with a display name as two public auto-properties, with no behavior.
 */
namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spTimeZoneLookupSelectAll_Result.cs
    /// </summary>
    public class spTimeZoneLookupSelectAll_Result
    {
        #region Properties

        /// <summary>
        /// A plain int that defaults to 0 until it is assigned.
        /// </summary>
        public int fdTimeZoneID
        {
            get;
            set;
        }
        public string fdDisplayName
        {
            get;
            set;
        }
        #endregion
    }
}

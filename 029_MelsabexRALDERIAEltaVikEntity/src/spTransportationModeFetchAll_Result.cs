/*
 * Holds one transportation-mode row as public auto-properties with no behavior: id, description,
 * active flag, create date and transport type.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.Entity
{
    /// <summary>
    /// FILE: Melsabex.RALDERIA.EltaVik.Entity.spTransportationModeFetchAll_Result.cs
    /// </summary>
    public class spTransportationModeFetchAll_Result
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
        /// <summary>
        /// A plain bool, so an unassigned instance reads false.
        /// </summary>
        public bool fdActive
        {
            get;
            set;
        }
        /// <summary>
        /// Nullable, unlike the flag above, so a row may have no create date.
        /// </summary>
        public System.Nullable<DateTime> fdCreateDate
        {
            get;
            set;
        }
        public string fdTransportType
        {
            get;
            set;
        }
        #endregion
    }
}

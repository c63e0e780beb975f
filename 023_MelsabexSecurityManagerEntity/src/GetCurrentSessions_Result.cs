/*
 * Holds one row of session data as plain settable properties with no logic or validation, pairing
 * each session's timing and client details with person and address fields; instances carry no
 * shared state and can be filled in any order.
 */
using System;

namespace Melsabex.SecurityManager.Entity
{
    #region Generated Model Class

    /// <summary>
    /// Object representation for stored procedure GetCurrentSessions
    /// </summary>
    public class GetCurrentSessions_Result
    {

        #region Primitives

        public System.Guid SessionID { get; set; }

        /// <summary>
        /// Nullable, so a row may carry a session without any user ID; check HasValue before
        /// reading Value, which throws when it is empty.
        /// </summary>
        public Nullable<int> UserID { get; set; }

        public System.DateTime SessionCreated { get; set; }

        public System.DateTime SessionUpdated { get; set; }

        public int SessionTimeout { get; set; }

        public string LastPageAccessed { get; set; }

        public string browser { get; set; }

        public string IPAddress { get; set; }

        public string ScreenResolution { get; set; }

        public string MachineName { get; set; }

        public string lastname { get; set; }

        public string firstname { get; set; }

        public string Courtesytitle { get; set; }

        public string email { get; set; }

        public string Username { get; set; }

        public string address1 { get; set; }

        public string address2 { get; set; }

        public string city { get; set; }

        public string state { get; set; }

        public string fdException { get; set; }

        public string fdStateAbbrev { get; set; }

        #endregion
    }

    #endregion
}

/*
 * Describes one menu entry with its position, display text, icon, target and optional page link,
 * as plain settable properties with no logic.
 */
using System;

namespace Melsabex.SecurityManager.Entity
{
    #region Generated Model Class

    /// <summary>
    /// Object representation for stored procedure GetMenuChildren
    /// </summary>
    public class GetMenuChildren_Result
    {

        #region Primitives

        public int MenuID { get; set; }

        /// <summary>
        /// Null when the entry has no parent ID, whereas ordinal is a plain int that reads 0 if
        /// never set.
        /// </summary>
        public Nullable<int> ParentId { get; set; }

        public int ordinal { get; set; }

        public bool IsHeading { get; set; }

        public string Icon { get; set; }

        public string DisplayedText { get; set; }

        public string Tooltip { get; set; }

        public Nullable<int> PageID { get; set; }

        public string Target { get; set; }

        public string fdMenuCode { get; set; }

        public int fdMenuTypeID { get; set; }

        public Nullable<System.DateTime> fdCreateDate { get; set; }

        #endregion

    }

    #endregion

}

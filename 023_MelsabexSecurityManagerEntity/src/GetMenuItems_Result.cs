using System;

namespace Melsabex.SecurityManager.Entity
{
    #region Generated Model Class

    /// <summary>
    /// Object representation for stored procedure GetMenuItems
    /// </summary>
    public class GetMenuItems_Result
    {

        #region Primitives

        /// <summary>
        /// Same two columns as GetMenuItemParents_Result, kept separate because each procedure has
        /// its own class.
        /// </summary>
        public int MenuID { get; set; }

        public string Description { get; set; }

        #endregion

    }

    #endregion

}

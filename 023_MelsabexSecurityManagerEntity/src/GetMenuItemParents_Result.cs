using System;

namespace Melsabex.SecurityManager.Entity
{
    #region Generated Model Class

    /// <summary>
    /// Object representation for stored procedure GetMenuItemParents
    /// </summary>
    public class GetMenuItemParents_Result
    {

        #region Primitives

        /// <summary>
        /// Only key and description are returned, suited to filling a parent picker.
        /// </summary>
        public int MenuID { get; set; }

        public string Description { get; set; }

        #endregion

    }

    #endregion

}

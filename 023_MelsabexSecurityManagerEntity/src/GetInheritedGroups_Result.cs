/*
 * Names one inherited group by ID and name, with a flag telling whether it is a direct parent;
 * plain properties with no behaviour.
 */
using System;

namespace Melsabex.SecurityManager.Entity
{
    #region Generated Model Class

    /// <summary>
    /// Object representation for stored procedure GetInheritedGroups
    /// </summary>
    public class GetInheritedGroups_Result
    {

        #region Primitives

        public int InheritedGroupID { get; set; }

        public bool DirectParent { get; set; }

        public string Name { get; set; }

        #endregion

    }

    #endregion

}

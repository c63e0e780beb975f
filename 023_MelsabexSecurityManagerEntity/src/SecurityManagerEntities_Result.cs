using System;

namespace Melsabex.SecurityManager.Entity
{
    /// <summary>
    /// Root menu row of GetUsersMenu; a null ParentID marks a top-level entry.
    /// </summary>
    public class GetUsersMenu_Result
    {
        public int MenuID { get; set; }
        public Nullable<int> ParentID { get; set; }
        public string DisplayedText { get; set; }
        public string URL { get; set; }
        public string Icon { get; set; }
        public string Tooltip { get; set; }
        public string target { get; set; }
    }

    public class GetUsersNonGroups_Result
    {
    }

    public class GetUsersPasswordFromUserName_Result
    {
    }

    public class GetUsersUsers_Result
    {
    }

    public class InheritableGroupsSelectAncestors_Result
    {
    }

    public class InheritableGroupsSelectDescendants_Result
    {
    }

    public class UserBookMarksInsert_Result
    {
    }

    public class UserInsertCommand_Result
    {
    }

    public class UserSelectCommand_Result
    {
    }

    public class UsersExcludeAdminByPrivilegeSelect_Result
    {
    }

    public class spActiveDefaultPageUsers_Result
    {
    }

    public class spApplicationByUserApplicationCodesSelect_Result
    {
    }

    public class spApplicationMenu_Result
    {
    }

    public class spCompanyGetAll_Result
    {
    }
}

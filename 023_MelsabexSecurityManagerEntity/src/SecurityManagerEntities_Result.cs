/*
 * Declares fourteen public result classes named after user, group, bookmark, application and
 * company procedures. None has members or a base class beyond object, so an instance carries no
 * data, and two instances are equal only when they are the same reference.
 */
namespace Melsabex.SecurityManager.Entity
{
    public class GetUsersMenu_Result
    {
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

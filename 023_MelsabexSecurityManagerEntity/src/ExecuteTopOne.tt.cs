/*
 * Plain data classes, each a set of public get/set auto-properties with no constructors,
 * validation or methods, so every instance keeps default values until a caller assigns them. The
 * classes differ in nullability: Nullable<T> properties can hold null, while plain int, bool and
 * DateTime properties cannot and read as 0, false or DateTime.MinValue when unset. Some classes
 * carry similar data with different property types, so values cannot move between them without
 * conversion.
 */
namespace Melsabex.SecurityManager.Entity
{
    using System;

    public class spCompanyGetByLoginName_Result
    {
        public int fdCompanyID { get; set; }
        public string fdCompanyName { get; set; }
        public bool fdMultiMfg { get; set; }
    }

    public class spCountryFetch_Result
    {
        public int fdCountryID { get; set; }
        public string fdName { get; set; }
        public bool fdIsStateRequired { get; set; }
        /// <summary>
        /// Non-nullable, so an instance whose date was never assigned reports DateTime.MinValue
        /// rather than null.
        /// </summary>
        public System.DateTime fdCreateDate { get; set; }
    }

    public class spGetBrandedLogoByDomain_Result
    {
        public string fdLogoSrc { get; set; }
        public string fdNavigateURl { get; set; }
    }

    public class spGetGroupMembers_Result
    {
        public string grdKey { get; set; }
        /// <summary>
        /// An int rather than a bool, so callers must test it numerically; an unassigned value
        /// reads as 0.
        /// </summary>
        public int ISUser { get; set; }
        public int ID { get; set; }
        public string Name { get; set; }
        public string fdImage { get; set; }
        /// <summary>
        /// Also an int, unlike the bool UserDisabled on
        /// spGroupSelectGroupMemberUsersForGroupMaintenancePage_Result, so code reading both types
        /// has to compare them differently.
        /// </summary>
        public int UserDisabled { get; set; }
    }

    public class spGetPrivilegeTypeByName_Result
    {
        public int PrivilegeTypeID { get; set; }
        public string Description { get; set; }
    }

    public class spGetUserPasswordByID_Result
    {
        public string fdPassword { get; set; }
        /// <summary>
        /// Nullable, so a caller must check HasValue before reading Value, or an
        /// InvalidOperationException is thrown.
        /// </summary>
        public Nullable<int> fdCase { get; set; }
        public string fdErrorSource { get; set; }
        public string fdErrorDescription { get; set; }
    }

    public class spGetUsersApplications_Result
    {
        public Nullable<int> fdApplicationID { get; set; }
        public string fdApplicationDescription { get; set; }
    }

    public class spGetUsersDefaultPages_Result
    {
        public int fdUserID { get; set; }
        public int fdApplicationID { get; set; }
        public int fdPageID { get; set; }
        public bool fdDoNotInterrupt { get; set; }
        public string URL { get; set; }
    }

    public class spGroupGetByUserID_Result
    {
        public int fdGroupID { get; set; }
        public string fdGroupCode { get; set; }
    }

    public class spGroupPrivilegeXRefSelectByInheritedGroups_Result
    {
        public Nullable<int> fdPrivilegeID { get; set; }
        public string fdName { get; set; }
        public Nullable<int> fdPrivilegeType { get; set; }
        public Nullable<int> fdApplicationID { get; set; }
    }

    /// <summary>
    /// Has the same property names and types as spGroupPrivilegeXRefSelectByInheritedGroups_Result
    /// but is a separate type, so code that handles both needs a copy step or separate overloads.
    /// </summary>
    public class spGroupPrivilegeXRefSelectByUserID_Result
    {
        public Nullable<int> fdPrivilegeID { get; set; }
        public string fdName { get; set; }
        public Nullable<int> fdPrivilegeType { get; set; }
        public Nullable<int> fdApplicationID { get; set; }
    }

    public class spGroupSelectByUserID_Result
    {
        public string ApplicationDescription { get; set; }
        public int ApplicationID { get; set; }
        public string GroupDescription { get; set; }
        public string GroupName { get; set; }
        public int GroupID { get; set; }
        /// <summary>
        /// An int here, while the isMember properties on the group maintenance page classes are
        /// strings.
        /// </summary>
        public int IsMember { get; set; }
    }

    public class spGroupSelectGroupMemberGroupsForGroupMaintenancePage_Result
    {
        public int groupID { get; set; }
        public string Name { get; set; }
        public string Description { get; set; }
        /// <summary>
        /// A string, so membership is compared as text and the value may be null.
        /// </summary>
        public string isMember { get; set; }
    }

    public class spGroupSelectGroupMemberUsersForGroupMaintenancePage_Result
    {
        public int UserID { get; set; }
        public string UserName { get; set; }
        public string LastName { get; set; }
        public string FirstName { get; set; }
        public bool UserDisabled { get; set; }
        public string isMember { get; set; }
    }

    public class spGroupUsersSelect_Result
    {
        public int UserID { get; set; }
        public string UserName { get; set; }
    }

    public class spIDMLocationsGetByUserName_Result
    {
        public Nullable<int> fdLocationID { get; set; }
        public string fdLocationName { get; set; }
        public string fdLocationCode { get; set; }
        public Nullable<int> fdSiteID { get; set; }
        public Nullable<int> fdCompanyID { get; set; }
        /// <summary>
        /// Nullable&lt;bool&gt; has three states: true, false and null; a check written as == true
        /// treats null the same as false.
        /// </summary>
        public Nullable<bool> fdDealer { get; set; }
        public Nullable<int> fdMelsabexSite { get; set; }
        public Nullable<int> fdPrivilegeID { get; set; }
    }

    public class spLocationGetByLoginRightCode_Result
    {
        public Nullable<int> fdLocationID { get; set; }
        public string fdLocationName { get; set; }
        public string fdLocationCode { get; set; }
        public Nullable<bool> fdVirtual { get; set; }
    }
}

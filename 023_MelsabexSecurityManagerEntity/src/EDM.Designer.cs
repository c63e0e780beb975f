using System;

namespace Melsabex.SecurityManager.Entity
{
    public class GetPrivileges_Result
    {
        public Nullable<int> fdPrivilegeID
        {
            get;
            set;
        }

        public string fdName
        {
            get;
            set;
        }

        public Nullable<int> fdPrivilegeType
        {
            get;
            set;
        }

        public Nullable<int> fdApplicationID
        {
            get;
            set;
        }

        public Nullable<int> fdGroupID
        {
            get;
            set;
        }

        public string fdGroupName
        {
            get;
            set;
        }
    }

    public class GetPrivilegeTypes_Result
    {
        public int privilegeTypeID
        {
            get;
            set;
        }

        public string Description
        {
            get;
            set;
        }
    }

    public class GetRequiredPrivileges_Result
    {
        public int RequiresPrivilege
        {
            get;
            set;
        }

        public string Name
        {
            get;
            set;
        }
    }

    public class GetSessionsByMachine_Result
    {
        public Nullable<int> TOTAL_HITS
        {
            get;
            set;
        }

        public Nullable<int> HQFVSNLBPRD01_HITS
        {
            get;
            set;
        }

        public Nullable<int> HQFVSNLBPRD02_HITS
        {
            get;
            set;
        }

        public Nullable<int> HQWEBPRD01_HITS
        {
            get;
            set;
        }

        public Nullable<int> MISC_HITS
        {
            get;
            set;
        }

        public Nullable<int> UNKNOWNMACHINE_HITS
        {
            get;
            set;
        }
    }

    public class GetStates_Result
    {
        public int ColumnValueID
        {
            get;
            set;
        }

        public string Subject
        {
            get;
            set;
        }

        public string Code
        {
            get;
            set;
        }

        public string Description
        {
            get;
            set;
        }

        public int Sort
        {
            get;
            set;
        }

        public string Notes
        {
            get;
            set;
        }

        public System.DateTime DateCreated
        {
            get;
            set;
        }
    }

    public class GetUserFromSession_Result
    {
        public int UserID
        {
            get;
            set;
        }

        public Nullable<int> ParentID
        {
            get;
            set;
        }

        public string Username
        {
            get;
            set;
        }

        public Nullable<System.DateTime> PasswordExpires
        {
            get;
            set;
        }

        public string CourtesyTitle
        {
            get;
            set;
        }

        public string FirstName
        {
            get;
            set;
        }

        public string MiddleName
        {
            get;
            set;
        }

        public string LastName
        {
            get;
            set;
        }

        public int TimeOut
        {
            get;
            set;
        }

        public string EMail
        {
            get;
            set;
        }
    }

    public class GetUserInfoForLogOn_Result
    {
        public int UserID
        {
            get;
            set;
        }

        public System.DateTime UserCreated
        {
            get;
            set;
        }

        public Nullable<System.DateTime> UserStarts
        {
            get;
            set;
        }

        public byte[] PasswordHash
        {
            get;
            set;
        }

        public Nullable<System.DateTime> UserExpires
        {
            get;
            set;
        }

        public string FirstName
        {
            get;
            set;
        }

        public string LastName
        {
            get;
            set;
        }

        public bool UserDisabled
        {
            get;
            set;
        }

        public Nullable<System.DateTime> PasswordExpires
        {
            get;
            set;
        }

        public Nullable<System.DateTime> LastLogonAttempt
        {
            get;
            set;
        }

        public int BadLogonAttempts
        {
            get;
            set;
        }

        public Nullable<System.DateTime> UserLockedOut
        {
            get;
            set;
        }

        public string Email
        {
            get;
            set;
        }

        public int timeOut
        {
            get;
            set;
        }

        public int SecurityUserID
        {
            get;
            set;
        }

        public string Phone
        {
            get;
            set;
        }

        public string Username
        {
            get;
            set;
        }

        public Nullable<int> fdCompanyID
        {
            get;
            set;
        }

        public Nullable<int> CompanyID
        {
            get;
            set;
        }
    }

    public class GetUsersApplicationGroups_Result
    {
        public int GroupId
        {
            get;
            set;
        }

        public string Name
        {
            get;
            set;
        }

        public string GroupCode
        {
            get;
            set;
        }
    }

    public class GetUsersApplicationNonGroups_Result
    {
        public Nullable<int> GroupID
        {
            get;
            set;
        }

        public string Name
        {
            get;
            set;
        }

        public string Description
        {
            get;
            set;
        }
    }

    public class GetUsersByPrivilegeID_Result
    {
        public int userID
        {
            get;
            set;
        }

        public string FirstName
        {
            get;
            set;
        }

        public string MiddleName
        {
            get;
            set;
        }

        public string LastName
        {
            get;
            set;
        }

        public string UserName
        {
            get;
            set;
        }

        public Nullable<int> GroupID
        {
            get;
            set;
        }
    }

    public class GetUsersGroups_Result
    {
        public Nullable<int> GroupID
        {
            get;
            set;
        }

        public string Name
        {
            get;
            set;
        }

        public Nullable<int> GroupCode
        {
            get;
            set;
        }

        public string Description
        {
            get;
            set;
        }
    }
}

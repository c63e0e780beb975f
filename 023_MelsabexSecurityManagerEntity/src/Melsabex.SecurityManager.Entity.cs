/*
 * Defines five independent data-holder classes. Each one is a flat record of menu-related values
 * exposed only through public auto-implemented get/set properties, with no logic, validation or
 * shared state. None inherits from another, and no member refers to another of these types, so
 * fields with the same name are declared separately in each class. Callers fill and read the
 * properties directly. Unset int or bool members read as 0 or false, while string and Nullable
 * members read as null.
 */
using System;

namespace Melsabex.SecurityManager.Entity
{
    public class spMenuByApplicationIDEtc_Result
    {
        public int MenuID
        {
            get;
            set;
        }

        /// <summary>
        /// Nullable, so a row can have no parent value at all, which is distinct from a parent of
        /// 0.
        /// </summary>
        public Nullable<int> ParentId
        {
            get;
            set;
        }

        /// <summary>
        /// Lower-case here but Ordinal in two other classes; C# member names are case-sensitive, so
        /// code that maps or reflects by name must match each class's exact spelling.
        /// </summary>
        public int ordinal
        {
            get;
            set;
        }

        public string Icon
        {
            get;
            set;
        }

        public string DisplayedText
        {
            get;
            set;
        }

        public string Tooltip
        {
            get;
            set;
        }

        public Nullable<int> PageID
        {
            get;
            set;
        }

        public string fdMenuCode
        {
            get;
            set;
        }

        public string URL
        {
            get;
            set;
        }

        public Nullable<int> RequiresPrivilege
        {
            get;
            set;
        }
    }
}

namespace Melsabex.SecurityManager.Entity
{
    /// <summary>
    /// Declares the same members as spMenuGetByUserAndApplication_Result plus ApplicationCode, but
    /// without inheritance, so a change to the shared fields must be made in both classes.
    /// </summary>
    public class spMenuByUserApplicationCodesSelect_Result
    {
        public int MenuID
        {
            get;
            set;
        }

        public Nullable<int> ParentID
        {
            get;
            set;
        }

        public string DisplayedText
        {
            get;
            set;
        }

        public int Ordinal
        {
            get;
            set;
        }

        public string URL
        {
            get;
            set;
        }

        public string Icon
        {
            get;
            set;
        }

        public string Tooltip
        {
            get;
            set;
        }

        /// <summary>
        /// Lower-case target, unlike Target in spMenuGetbyPageID_Result and fdTarget in
        /// spMenuGetByUserAndApp_Result.
        /// </summary>
        public string target
        {
            get;
            set;
        }

        public string fdMenuCode
        {
            get;
            set;
        }

        public int fdMenuTypeID
        {
            get;
            set;
        }

        public string ApplicationCode
        {
            get;
            set;
        }
    }
}

namespace Melsabex.SecurityManager.Entity
{
    /// <summary>
    /// Unlike spMenuByApplicationIDEtc_Result, PageID here is a plain int, so a missing value reads
    /// as 0 rather than null.
    /// </summary>
    public class spMenuGetbyPageID_Result
    {
        public string Name
        {
            get;
            set;
        }

        public int ordinal
        {
            get;
            set;
        }

        public string Icon
        {
            get;
            set;
        }

        public string URL
        {
            get;
            set;
        }

        public Nullable<int> RequiresPrivilege
        {
            get;
            set;
        }

        public Nullable<int> ParentId
        {
            get;
            set;
        }

        public string Tooltip
        {
            get;
            set;
        }

        public string Target
        {
            get;
            set;
        }

        public string fdPageCode
        {
            get;
            set;
        }

        public int MenuID
        {
            get;
            set;
        }

        public int PageID
        {
            get;
            set;
        }

        /// <summary>
        /// A non-nullable bool, so a row that never sets it reads as false.
        /// </summary>
        public bool IsHeading
        {
            get;
            set;
        }

        public Nullable<int> ApplicationID
        {
            get;
            set;
        }
    }
}

namespace Melsabex.SecurityManager.Entity
{
    public class spMenuGetByUserAndApplication_Result
    {
        public int MenuID
        {
            get;
            set;
        }

        public Nullable<int> ParentID
        {
            get;
            set;
        }

        public string DisplayedText
        {
            get;
            set;
        }

        public int Ordinal
        {
            get;
            set;
        }

        public string URL
        {
            get;
            set;
        }

        public string Icon
        {
            get;
            set;
        }

        public string Tooltip
        {
            get;
            set;
        }

        public string target
        {
            get;
            set;
        }

        public string fdMenuCode
        {
            get;
            set;
        }

        public int fdMenuTypeID
        {
            get;
            set;
        }
    }
}

namespace Melsabex.SecurityManager.Entity
{
    /// <summary>
    /// Every member is either a string or a Nullable type, so any field, including fdMenuID, may be
    /// null and readers must check HasValue before using .Value.
    /// </summary>
    public class spMenuGetByUserAndApp_Result
    {
        public Nullable<int> fdMenuID
        {
            get;
            set;
        }

        /// <summary>
        /// A Nullable bool has three states: true, false and null. A plain if on the value will not
        /// compile without handling null, for example with == true or GetValueOrDefault().
        /// </summary>
        public Nullable<bool> fdIsParent
        {
            get;
            set;
        }

        public Nullable<int> fdParentID
        {
            get;
            set;
        }

        public string fdDisplayedText
        {
            get;
            set;
        }

        /// <summary>
        /// Holds a parent-level ordinal separately from fdChildOrdinal, where the other classes
        /// carry a single ordinal.
        /// </summary>
        public Nullable<int> fdParentOrdinal
        {
            get;
            set;
        }

        public Nullable<int> fdChildOrdinal
        {
            get;
            set;
        }

        public string fdURL
        {
            get;
            set;
        }

        public string fdIcon
        {
            get;
            set;
        }

        public string fdTooltip
        {
            get;
            set;
        }

        public string fdTarget
        {
            get;
            set;
        }

        public string fdMenuCode
        {
            get;
            set;
        }

        public Nullable<int> fdMenuTypeID
        {
            get;
            set;
        }

        public Nullable<int> fdNumberOfChildren
        {
            get;
            set;
        }
    }
}

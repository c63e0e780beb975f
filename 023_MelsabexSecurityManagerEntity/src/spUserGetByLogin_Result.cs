/*
 * A mutable data holder with the same seventeen property names and order as
 * spUserGetByLoginName_Result, each a plain pass-through to a private field with no checks or
 * logic. The types match, except that fdLastPasswordDate here is a non-nullable DateTime. A new
 * instance starts with ints at 0, strings at null, Nullable properties at null and the date at
 * DateTime.MinValue.
 */
namespace Melsabex.SecurityManager.Entity
{
    using System;

    /// <summary>
    /// No constructor is declared, so the default one leaves every field at its type's default
    /// until callers assign it.
    /// </summary>
    public class spUserGetByLogin_Result
    {
        private int _fdUserID;
        /// <summary>
        /// Plain int fields accept any int; nothing here limits fdActive, fdPasswordExpires or
        /// fdHelpDeskUser to 0 and 1.
        /// </summary>
        private int _fdActive;
        private int _fdPasswordExpires;
        private string _fdLoginName;
        private string _fdUserFirstName;
        private string _fdUserLastName;
        private string _fdPassword;
        /// <summary>
        /// Nullable&lt;bool&gt;: null, true and false are all distinct, and .Value throws
        /// InvalidOperationException when it is null.
        /// </summary>
        private Nullable<bool> _fdAdmin;
        private int _fdHelpDeskUser;
        /// <summary>
        /// Non-nullable, so "no date" cannot be stored as null; an instance whose date was never
        /// set returns DateTime.MinValue, which looks like an ordinary date to callers.
        /// </summary>
        private System.DateTime _fdLastPasswordDate;
        private string _fdEmployer;
        private string _fdOfficePhone;
        private string _fdFaxPhone;
        private string _fdPager;
        private string _fdPagerID;
        private string _fdEmail;
        /// <summary>
        /// Holds null until assigned; lifted arithmetic such as fdInternetLogin + 1 yields null
        /// rather than 1 while it is null.
        /// </summary>
        private Nullable<int> _fdInternetLogin;

        public int fdUserID
        {
            get
            {
                return this._fdUserID;
            }
            set
            {
                this._fdUserID = value;
            }
        }

        public int fdActive
        {
            get
            {
                return this._fdActive;
            }
            set
            {
                this._fdActive = value;
            }
        }

        public int fdPasswordExpires
        {
            get
            {
                return this._fdPasswordExpires;
            }
            set
            {
                this._fdPasswordExpires = value;
            }
        }

        public string fdLoginName
        {
            get
            {
                return this._fdLoginName;
            }
            set
            {
                this._fdLoginName = value;
            }
        }

        public string fdUserFirstName
        {
            get
            {
                return this._fdUserFirstName;
            }
            set
            {
                this._fdUserFirstName = value;
            }
        }

        public string fdUserLastName
        {
            get
            {
                return this._fdUserLastName;
            }
            set
            {
                this._fdUserLastName = value;
            }
        }

        public string fdPassword
        {
            get
            {
                return this._fdPassword;
            }
            set
            {
                // Stored unchanged; the setter accepts null or an empty string.
                this._fdPassword = value;
            }
        }

        public Nullable<bool> fdAdmin
        {
            get
            {
                return this._fdAdmin;
            }
            set
            {
                this._fdAdmin = value;
            }
        }

        public int fdHelpDeskUser
        {
            get
            {
                return this._fdHelpDeskUser;
            }
            set
            {
                this._fdHelpDeskUser = value;
            }
        }

        /// <summary>
        /// A value from spUserGetByLoginName_Result.fdLastPasswordDate can only be assigned here
        /// after removing the null case, for example with GetValueOrDefault(), which turns null
        /// into DateTime.MinValue; the reverse assignment converts implicitly.
        /// </summary>
        public System.DateTime fdLastPasswordDate
        {
            get
            {
                return this._fdLastPasswordDate;
            }
            set
            {
                this._fdLastPasswordDate = value;
            }
        }

        public string fdEmployer
        {
            get
            {
                return this._fdEmployer;
            }
            set
            {
                this._fdEmployer = value;
            }
        }

        public string fdOfficePhone
        {
            get
            {
                return this._fdOfficePhone;
            }
            set
            {
                this._fdOfficePhone = value;
            }
        }

        public string fdFaxPhone
        {
            get
            {
                return this._fdFaxPhone;
            }
            set
            {
                this._fdFaxPhone = value;
            }
        }

        public string fdPager
        {
            get
            {
                return this._fdPager;
            }
            set
            {
                this._fdPager = value;
            }
        }

        public string fdPagerID
        {
            get
            {
                return this._fdPagerID;
            }
            set
            {
                this._fdPagerID = value;
            }
        }

        public string fdEmail
        {
            get
            {
                return this._fdEmail;
            }
            set
            {
                this._fdEmail = value;
            }
        }

        public Nullable<int> fdInternetLogin
        {
            get
            {
                return this._fdInternetLogin;
            }
            set
            {
                this._fdInternetLogin = value;
            }
        }
    }
}

/*
 * A mutable data holder for seventeen values, exposed as public get/set properties that each read
 * and write one private backing field. No property validates, trims, converts or links its value
 * to another, so every rule about these values must be kept by the code that fills or reads an
 * instance. A new instance starts with int properties at 0, string properties at null and every
 * Nullable property at null.
 */
namespace Melsabex.SecurityManager.Entity
{
    using System;

    /// <summary>
    /// Only the implicit parameterless constructor exists, so callers create an instance and then
    /// assign properties one by one in any order.
    /// </summary>
    public class spUserGetByLoginName_Result
    {
        private int _fdUserID;
        /// <summary>
        /// These int fields take any int value, so 2 or -1 is stored exactly as given; the class
        /// does not restrict them to two states.
        /// </summary>
        private int _fdActive;
        private int _fdPasswordExpires;
        private string _fdLoginName;
        private string _fdUserFirstName;
        private string _fdUserLastName;
        /// <summary>
        /// The string is kept exactly as assigned, with no transformation inside this class.
        /// </summary>
        private string _fdPassword;
        /// <summary>
        /// Three states are possible: true, false and null; reading .Value while it is null throws
        /// InvalidOperationException, and a test such as fdAdmin == true treats null as not true.
        /// </summary>
        private Nullable<bool> _fdAdmin;
        private int _fdHelpDeskUser;
        /// <summary>
        /// Nullable here, so an unset date reads as null and stays apart from every real DateTime,
        /// including DateTime.MinValue.
        /// </summary>
        private Nullable<System.DateTime> _fdLastPasswordDate;
        private string _fdEmployer;
        private string _fdOfficePhone;
        private string _fdFaxPhone;
        private string _fdPager;
        private string _fdPagerID;
        private string _fdEmail;
        /// <summary>
        /// Null and 0 are different values here; GetValueOrDefault() turns null into 0 when a plain
        /// int is needed.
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
                // The setter stores null as readily as any other string, so callers cannot rely on
                // this property being non-null.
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
        /// Copying this value into spUserGetByLogin_Result.fdLastPasswordDate needs an explicit
        /// cast or .Value, and both throw InvalidOperationException when the value is null.
        /// </summary>
        public Nullable<System.DateTime> fdLastPasswordDate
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

/*
 * A mutable holder for six values, each a get/set property that passes through to a private field
 * with no checks. PrivilegeID, ApplicationID and Column1 are non-nullable ints that start at 0,
 * while PrivilegeType is Nullable and starts at null.
 */
namespace Melsabex.SecurityManager.Entity
{
    using System;

    public class spUserPrivileges_Result
    {
        /// <summary>
        /// Non-nullable, unlike spUserPrivilegeDenial_Result.fdPrivilegeID, so copying from that
        /// type requires handling null first, for example with GetValueOrDefault(), which gives 0.
        /// </summary>
        private int _PrivilegeID;
        private string _Name;
        private Nullable<int> _PrivilegeType;
        private int _ApplicationID;
        /// <summary>
        /// Column1 and Column2 are stored like every other property; nothing in the class relates
        /// them to the other properties.
        /// </summary>
        private int _Column1;
        private string _Column2;

        public int PrivilegeID
        {
            get
            {
                return this._PrivilegeID;
            }
            set
            {
                this._PrivilegeID = value;
            }
        }

        public string Name
        {
            get
            {
                return this._Name;
            }
            set
            {
                this._Name = value;
            }
        }

        /// <summary>
        /// Null here is distinct from 0; reading .Value while it is null throws
        /// InvalidOperationException.
        /// </summary>
        public Nullable<int> PrivilegeType
        {
            get
            {
                return this._PrivilegeType;
            }
            set
            {
                this._PrivilegeType = value;
            }
        }

        public int ApplicationID
        {
            get
            {
                return this._ApplicationID;
            }
            set
            {
                this._ApplicationID = value;
            }
        }

        public int Column1
        {
            get
            {
                return this._Column1;
            }
            set
            {
                this._Column1 = value;
            }
        }

        public string Column2
        {
            get
            {
                return this._Column2;
            }
            set
            {
                this._Column2 = value;
            }
        }
    }
}

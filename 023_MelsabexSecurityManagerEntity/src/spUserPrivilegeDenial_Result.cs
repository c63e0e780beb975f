/*
 * A mutable holder for four values, three of them Nullable<int>, each a plain get/set over a
 * private field with no validation.
 */
namespace Melsabex.SecurityManager.Entity
{
    using System;

    public class spUserPrivilegeDenial_Result
    {
        /// <summary>
        /// Nullable, so a comparison such as fdPrivilegeID == 5 is false while it is null, and
        /// .Value throws InvalidOperationException in that case.
        /// </summary>
        private Nullable<int> _fdPrivilegeID;
        private string _fdName;
        private Nullable<int> _fdPrivilegeType;
        private Nullable<int> _fdApplicationID;

        public Nullable<int> fdPrivilegeID
        {
            get
            {
                return this._fdPrivilegeID;
            }
            set
            {
                this._fdPrivilegeID = value;
            }
        }

        public string fdName
        {
            get
            {
                return this._fdName;
            }
            set
            {
                this._fdName = value;
            }
        }

        public Nullable<int> fdPrivilegeType
        {
            get
            {
                return this._fdPrivilegeType;
            }
            set
            {
                this._fdPrivilegeType = value;
            }
        }

        /// <summary>
        /// Null here stays distinct from 0; GetValueOrDefault() maps null to 0 when a plain int is
        /// required.
        /// </summary>
        public Nullable<int> fdApplicationID
        {
            get
            {
                return this._fdApplicationID;
            }
            set
            {
                this._fdApplicationID = value;
            }
        }
    }
}

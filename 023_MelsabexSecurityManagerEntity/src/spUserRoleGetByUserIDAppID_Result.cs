/*
 * A mutable holder for three values as plain get/set properties: fdSysRoleID starts null,
 * fdRoleName null and fdChecked 0.
 */
namespace Melsabex.SecurityManager.Entity
{
    using System;

    public class spUserRoleGetByUserIDAppID_Result
    {
        private Nullable<int> _fdSysRoleID;
        private string _fdRoleName;
        /// <summary>
        /// An int rather than a bool, so any int is stored as given; code that maps it to a checked
        /// state must choose how to treat values other than 0 and 1.
        /// </summary>
        private int _fdChecked;

        public Nullable<int> fdSysRoleID
        {
            get
            {
                return this._fdSysRoleID;
            }
            set
            {
                this._fdSysRoleID = value;
            }
        }

        public string fdRoleName
        {
            get
            {
                return this._fdRoleName;
            }
            set
            {
                this._fdRoleName = value;
            }
        }

        public int fdChecked
        {
            get
            {
                return this._fdChecked;
            }
            set
            {
                this._fdChecked = value;
            }
        }
    }
}

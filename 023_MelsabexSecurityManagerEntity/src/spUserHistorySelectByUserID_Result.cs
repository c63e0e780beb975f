/*
 * A mutable holder for seven values, each exposed as a get/set property that passes straight
 * through to a private field with no validation or derived values. Nothing links UserID to
 * UserName or to any other property, so consistency between them rests with whoever sets them. A
 * new instance has UserID 0, Date at DateTime.MinValue and every string null.
 */
namespace Melsabex.SecurityManager.Entity
{
    using System;

    public class spUserHistorySelectByUserID_Result
    {
        private string _HistoryType;
        private int _UserID;
        private string _UserName;
        private string _Action;
        private string _Name;
        /// <summary>
        /// Non-nullable DateTime, so an unset Date reads as DateTime.MinValue and sorts ahead of
        /// every real date when records are ordered by Date.
        /// </summary>
        private System.DateTime _Date;
        private string _DBUser;

        public string HistoryType
        {
            get
            {
                return this._HistoryType;
            }
            set
            {
                this._HistoryType = value;
            }
        }

        public int UserID
        {
            get
            {
                return this._UserID;
            }
            set
            {
                this._UserID = value;
            }
        }

        public string UserName
        {
            get
            {
                return this._UserName;
            }
            set
            {
                this._UserName = value;
            }
        }

        /// <summary>
        /// Any string is accepted, including null and empty; nothing restricts it to a fixed set of
        /// words.
        /// </summary>
        public string Action
        {
            get
            {
                return this._Action;
            }
            set
            {
                this._Action = value;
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

        public System.DateTime Date
        {
            get
            {
                return this._Date;
            }
            // The value is stored as given, including its DateTimeKind; no conversion between
            // local time and UTC happens here.
            set
            {
                this._Date = value;
            }
        }

        public string DBUser
        {
            get
            {
                return this._DBUser;
            }
            set
            {
                this._DBUser = value;
            }
        }
    }
}

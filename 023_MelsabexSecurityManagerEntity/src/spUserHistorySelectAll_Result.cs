/*
 * A mutable holder for three values, each property a direct get/set over its private field with no
 * validation; a new instance has UserName null, UserID 0 and RECORDS null.
 */
namespace Melsabex.SecurityManager.Entity
{
    using System;

    public class spUserHistorySelectAll_Result
    {
        private string _UserName;
        private int _UserID;
        private Nullable<int> _RECORDS;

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

        /// <summary>
        /// Nullable, so lifted addition propagates null: adding 5 and a null RECORDS gives null,
        /// not 5.
        /// </summary>
        public Nullable<int> RECORDS
        {
            get
            {
                return this._RECORDS;
            }
            set
            {
                this._RECORDS = value;
            }
        }
    }
}

/*
 * A mutable holder for five string values, each a plain get/set property over its own private
 * field, all null on a new instance and none validated.
 */
namespace Melsabex.SecurityManager.Entity
{
    public class spUserParentSelect_Result
    {
        private string _FirstName;
        private string _LastName;
        private string _MiddleName;
        private string _UserName;
        /// <summary>
        /// Independent field: FullName is never computed from the other name parts, so after
        /// setting FirstName to "A" and LastName to "B", FullName still reads null until it is
        /// assigned itself.
        /// </summary>
        private string _FullName;

        public string FirstName
        {
            get
            {
                return this._FirstName;
            }
            set
            {
                this._FirstName = value;
            }
        }

        public string LastName
        {
            get
            {
                return this._LastName;
            }
            set
            {
                this._LastName = value;
            }
        }

        public string MiddleName
        {
            get
            {
                return this._MiddleName;
            }
            set
            {
                this._MiddleName = value;
            }
        }

        /// <summary>
        /// UserName is stored separately and is not checked against any other property.
        /// </summary>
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

        public string FullName
        {
            get
            {
                return this._FullName;
            }
            set
            {
                this._FullName = value;
            }
        }
    }
}

/*
 * A mutable holder for four values, each a direct get/set over a private field with no validation;
 * strings start null and fdID starts at 0.
 */
namespace Melsabex.SecurityManager.Entity
{
    public class spUserSearchFull_Result
    {
        private string _Name;
        /// <summary>
        /// Non-nullable, so an unset instance reads 0, which cannot be told apart from a record
        /// whose fdID was actually set to 0.
        /// </summary>
        private int _fdID;
        private string _Login;
        private string _Company;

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

        public int fdID
        {
            get
            {
                return this._fdID;
            }
            set
            {
                this._fdID = value;
            }
        }

        public string Login
        {
            get
            {
                return this._Login;
            }
            set
            {
                this._Login = value;
            }
        }

        public string Company
        {
            get
            {
                return this._Company;
            }
            set
            {
                this._Company = value;
            }
        }
    }
}

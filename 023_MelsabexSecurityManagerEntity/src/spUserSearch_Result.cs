/*
 * A mutable holder for three values as pass-through get/set properties, with fdName and fdField1
 * starting null and fdID at 0.
 */
namespace Melsabex.SecurityManager.Entity
{
    public class spUserSearch_Result
    {
        private string _fdName;
        private int _fdID;
        /// <summary>
        /// Any string, including null, is stored unchanged; the class gives fdField1 no fixed
        /// meaning.
        /// </summary>
        private string _fdField1;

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

        public string fdField1
        {
            get
            {
                return this._fdField1;
            }
            set
            {
                this._fdField1 = value;
            }
        }
    }
}

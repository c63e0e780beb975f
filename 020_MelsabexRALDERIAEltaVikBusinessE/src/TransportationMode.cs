/*
 * Describes one transportation mode as private fields behind get/set properties. Active is a
 * nullable bool with three states: true, false, and null when never set. A check such as Active ==
 * true treats null the same as false.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.BusinessEntity
{
    public class TransportationMode
    {
        #region Private Variables

        private int m_intID;
        private string m_strDescription;
        private bool? m_blnActive;
        private DateTime? m_dtmCreateDate;

        #endregion

        #region Public Properties
        public int ID
        {
            get { return m_intID; }
            set { m_intID = value; }
        }
        public string Description
        {
            get { return m_strDescription; }
            set { m_strDescription = value; }
        }
        public bool? Active
        {
            get { return m_blnActive; }
            set { m_blnActive = value; }
        }
        public DateTime? CreateDate
        {
            get { return m_dtmCreateDate; }
            set { m_dtmCreateDate = value; }
        }
        #endregion
    }
}

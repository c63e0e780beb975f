/*
 * Holds the details of one customs clearance (numbers, crossing date, vehicle event ID and
 * clearance date) as public fields, set directly or through the full constructor.
 */
namespace Melsabex.RALDERIA.EltaVik.BO
{
    using System;

    public class ClearCustoms
    {
        public string m_strClearCustomsNumber;

        public string m_strInvoiceNumber;

        public DateTime m_dtmCrossingDate;

        public int m_intVehicleEventID;

        public DateTime m_dtmClearCustomsDate;

        public ClearCustoms()
        {
            // DateTime.MinValue marks a clearance date that has not been set; the full constructor
            // overwrites it with the date passed in.
            m_dtmClearCustomsDate = DateTime.MinValue;
        }
        
        public ClearCustoms(string strClearCustomsNumber, string strInvoiceNumber, DateTime dtmCrossingDate, int intVehicleEventID, DateTime dtmClearCustomsDate)
            : this()
        {
            this.m_strClearCustomsNumber = strClearCustomsNumber;
            this.m_strInvoiceNumber = strInvoiceNumber;
            this.m_dtmCrossingDate = dtmCrossingDate;
            this.m_intVehicleEventID = intVehicleEventID;
            this.m_dtmClearCustomsDate = dtmClearCustomsDate;
        }
    }
}

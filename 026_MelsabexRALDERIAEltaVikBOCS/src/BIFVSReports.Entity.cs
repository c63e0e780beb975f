using System;

namespace Melsabex.RALDERIA.EltaVik.BIFVSReports.Entity
{
    // The rows of the BIFVS report procedures have the shapes of the EDI report results (027).

    public class spTMexTripStartTripCompleteReportTS_Result : EDI.Entity.report_spTMexTripStartTripCompleteReportTS_Result
    {
    }

    public class spTMexTripStartTripCompleteReportTC_Result : EDI.Entity.report_spTMexTripStartTripCompleteReportTC_Result
    {
    }

    public class spTMexTripStartTransmissionDetail_Result : EDI.Entity.spTMexTripStartTransmissionDetail_Result
    {
    }

    public class spTMexTripCompleteTransmissionDetail_Result : EDI.Entity.spTMexTripCompleteTransmissionDetail_Result
    {
    }

    public class TMexTSTCTransmissionReport : EDI.Entity.TMexTSTCTransmissionReport
    {
    }
}

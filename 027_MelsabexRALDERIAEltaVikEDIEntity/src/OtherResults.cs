/*
 * Declares dbo-, report- and unprefixed procedure row types; all but the two report classes are
 * member-less, and those two carry the same five nullable columns.
 */
using System;

namespace Melsabex.RALDERIA.EltaVik.EDI.Entity
{
    public class dbo_spDamagePreventionRoutingMatrixFind_Result
    {
    }

    public class dbo_spDamagePreventionRoutingMatrixSelectRouteDetails_Result
    {
    }

    public class dbo_spDamagePreventionRoutingMatrixSelectRoutes_Result
    {
    }

    public class dbo_spGetDealerErrorMsgDataEF_Result
    {
    }

    /// <summary>
    /// It has the same five property names and types as the TS class below but no shared base or
    /// interface, so a method written for one will not accept the other without copying.
    /// </summary>
    public class report_spTMexTripStartTripCompleteReportTC_Result
    {
        /// <summary>
        /// Every property can be null. Read fdEDIPartnerID, fdLocationID and fdDiff through
        /// HasValue or GetValueOrDefault, since .Value on a null throws InvalidOperationException;
        /// the strings may also be null.
        /// </summary>
        public Nullable<int> fdEDIPartnerID { get; set; }
        public string fdName { get; set; }
        public Nullable<int> fdLocationID { get; set; }
        public string fdLocationName { get; set; }
        public Nullable<decimal> fdDiff { get; set; }
    }

    public class report_spTMexTripStartTripCompleteReportTS_Result
    {
        public Nullable<int> fdEDIPartnerID { get; set; }
        public string fdName { get; set; }
        public Nullable<int> fdLocationID { get; set; }
        public string fdLocationName { get; set; }
        public Nullable<decimal> fdDiff { get; set; }
    }

    public class spAuthorizationRequestNotificationNotSentFetch_Result
    {
    }

    public class spAuthorizationRequestNotificationNotSentFetchByEventName_Result
    {
    }

    public class spCasperPaperingUniqueLocationIDFetchByAuthRequestID_Result
    {
    }

    public class spDamagePreventionRoutingMatrixSelectByID_Result
    {
    }

    public class spDamagePreventionRoutingMatrixSelectEDIPartnerID_Result
    {
    }

    public class spEDI820StageSelectUnprocessed_Result
    {
    }

    public class spMissingMandatoryStageSelectUnprocessedRecords_Result
    {
    }

    public class spPaperingStageReasonSummaryFetchByRequestAuthID_Result
    {
    }

    public class spPDTStageSelectUnprocessedRecords_Result
    {
    }

    public class spRPTCasperRawActivitySummary_Result
    {
    }

    public class spRPTCasperRawDeviceSummary_Result
    {
    }

    public class spTMexTripCompleteTransmissionDetail_Result
    {
    }

    public class spTMexTripStartTransmissionDetail_Result
    {
    }
}

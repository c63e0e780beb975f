/*
 * Exposes the route-reports model's stored-procedure function imports as typed methods on an
 * Entity Framework object context. The three constructors choose the connection source and enable
 * lazy loading. Every report method takes nullable filters and builds one ObjectParameter for
 * each: valued when present, typed but empty when null. It then runs the named import through the
 * inherited ExecuteFunction and returns an ObjectResult of that import's result type. The methods
 * share no state besides the context, so they may be called in any order.
 */
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using System.Data.EntityClient;
    using System.Data.Metadata.Edm;
    using System.Xml.Serialization;
using Melsabex.RALDERIA.EltaVik.Entity;

    public class RALDERIA_routeReports_Entities : BaseContext
    {
        /// <summary>
        /// The constructors repeat this text as literals instead of reading these constants, so
        /// editing a constant alone changes nothing they pass to the base.
        /// </summary>
        public const string ConnectionString = "RALDERIA_routeReports_Entities";
        public const string ContainerName = "RALDERIA_routeReports_Entities";

        public RALDERIA_routeReports_Entities()
            : base("RALDERIA_routeReports_Entities", "RALDERIA_routeReports_Entities")
        {
            // Lazy loading lets navigation properties on tracked entities load on first access, so
            // that access needs the context not yet disposed.
            ContextOptions.LazyLoadingEnabled = true;
        }

        public RALDERIA_routeReports_Entities(string connectionString)
            : base(connectionString, "RALDERIA_routeReports_Entities")
        {
            ContextOptions.LazyLoadingEnabled = true;
        }

        public RALDERIA_routeReports_Entities(EntityConnection connection)
            : base(connection, "RALDERIA_routeReports_Entities")
        {
            ContextOptions.LazyLoadingEnabled = true;
        }
    
        /// <summary>
        /// Takes no filters, so the import runs with an empty parameter list.
        /// </summary>
        public ObjectResult<routeReports_spDealerPortalReportUsageFetchReports_Result> routeReports_spDealerPortalReportUsageFetchReports()
        {
            return base.ExecuteFunction<routeReports_spDealerPortalReportUsageFetchReports_Result>("routeReports_spDealerPortalReportUsageFetchReports");
        }

        /// <summary>
        /// Each of the four filters becomes its own parameter, so a report can be asked for with
        /// any subset of them. For example, (3, null, null, 12) sends ReportID 3, both range ends
        /// as NULL and UserID 12.
        /// </summary>
        public ObjectResult<routeReports_spDealerPortalReportUsageFetch_Result> routeReports_spDealerPortalReportUsageFetch(Nullable<int> reportID, Nullable<System.DateTime> startRange, Nullable<System.DateTime> endRange, Nullable<int> userID)
        {
            ObjectParameter reportIDParameter;
            if (reportID.HasValue)
            {
                reportIDParameter = new ObjectParameter("ReportID", reportID);
            }
            else
            {
                // A missing id is still passed, as a value-less parameter typed int, so the
                // procedure gets NULL and the parameter list stays complete.
                reportIDParameter = new ObjectParameter("ReportID", typeof(int));
            }

            ObjectParameter startRangeParameter;
            if (startRange.HasValue)
            {
                startRangeParameter = new ObjectParameter("StartRange", startRange);
            }
            else
            {
                // Null dates are sent as NULL typed DateTime; no default range is chosen here, and
                // start is not checked against end.
                startRangeParameter = new ObjectParameter("StartRange", typeof(System.DateTime));
            }

            ObjectParameter endRangeParameter;
            if (endRange.HasValue)
            {
                endRangeParameter = new ObjectParameter("EndRange", endRange);
            }
            else
            {
                endRangeParameter = new ObjectParameter("EndRange", typeof(System.DateTime));
            }

            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }

            // ObjectResult is read from the database as it is enumerated and can be enumerated
            // only once, so callers that need the rows twice should copy them into a list first.
            return base.ExecuteFunction<routeReports_spDealerPortalReportUsageFetch_Result>("routeReports_spDealerPortalReportUsageFetch", reportIDParameter, startRangeParameter, endRangeParameter, userIDParameter);
        }

        /// <summary>
        /// Six filters, each built from its own nullability. For example, (start, end, null, 5,
        /// null, "R1") sends both dates, UserID as NULL, CustomerID 5, SkeletonTypeID as NULL and
        /// RouteRegionID "R1".
        /// </summary>
        public ObjectResult<routeReports_spETAReport_Result> routeReports_spETAReport(Nullable<System.DateTime> reportRangeStart, Nullable<System.DateTime> reportRangeEnd, Nullable<int> userID, Nullable<int> customerID, Nullable<int> skeletonTypeID, string routeRegionID)
        {
            ObjectParameter reportRangeStartParameter;
            if (reportRangeStart.HasValue)
            {
                reportRangeStartParameter = new ObjectParameter("ReportRangeStart", reportRangeStart);
            }
            else
            {
                reportRangeStartParameter = new ObjectParameter("ReportRangeStart", typeof(System.DateTime));
            }

            ObjectParameter reportRangeEndParameter;
            if (reportRangeEnd.HasValue)
            {
                reportRangeEndParameter = new ObjectParameter("ReportRangeEnd", reportRangeEnd);
            }
            else
            {
                reportRangeEndParameter = new ObjectParameter("ReportRangeEnd", typeof(System.DateTime));
            }

            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }

            ObjectParameter customerIDParameter;
            if (customerID.HasValue)
            {
                customerIDParameter = new ObjectParameter("CustomerID", customerID);
            }
            else
            {
                customerIDParameter = new ObjectParameter("CustomerID", typeof(int));
            }

            ObjectParameter skeletonTypeIDParameter;
            if (skeletonTypeID.HasValue)
            {
                skeletonTypeIDParameter = new ObjectParameter("SkeletonTypeID", skeletonTypeID);
            }
            else
            {
                skeletonTypeIDParameter = new ObjectParameter("SkeletonTypeID", typeof(int));
            }

            ObjectParameter routeRegionIDParameter;
            if (routeRegionID != null)
            {
                routeRegionIDParameter = new ObjectParameter("RouteRegionID", routeRegionID);
            }
            else
            {
                // The region id is a string, not an int, so its null case is typed string; an
                // empty string is sent as a value, not as NULL.
                routeRegionIDParameter = new ObjectParameter("RouteRegionID", typeof(string));
            }

            // Each ObjectParameter name has to match the parameter name declared on the function
            // import, so changing it on only one side breaks the call.
            return base.ExecuteFunction<routeReports_spETAReport_Result>("routeReports_spETAReport", reportRangeStartParameter, reportRangeEndParameter, userIDParameter, customerIDParameter, skeletonTypeIDParameter, routeRegionIDParameter);
        }
    
        /// <summary>
        /// The VIN list goes as one string parameter, and any parsing of it happens in the
        /// procedure, not here.
        /// </summary>
        public ObjectResult<routeReports_spVehicleChangeToSecondaryRouteSelect_Result> routeReports_spVehicleChangeToSecondaryRouteSelect(string vinList)
        {
            ObjectParameter vinListParameter;
            if (vinList != null)
            {
                vinListParameter = new ObjectParameter("VinList", vinList);
            }
            else
            {
                vinListParameter = new ObjectParameter("VinList", typeof(string));
            }

            return base.ExecuteFunction<routeReports_spVehicleChangeToSecondaryRouteSelect_Result>("routeReports_spVehicleChangeToSecondaryRouteSelect", vinListParameter);
        }

        /// <summary>
        /// The method name here starts with lowercase "routereports", matching the import name
        /// passed below, so both must stay spelled the same.
        /// </summary>
        public ObjectResult<routereports_spETADealerPortalDataAnalisys_Result> routereports_spETADealerPortalDataAnalisys(Nullable<System.DateTime> beginDate, Nullable<System.DateTime> endDate)
        {
            ObjectParameter beginDateParameter;
            if (beginDate.HasValue)
            {
                beginDateParameter = new ObjectParameter("BeginDate", beginDate);
            }
            else
            {
                beginDateParameter = new ObjectParameter("BeginDate", typeof(System.DateTime));
            }

            ObjectParameter endDateParameter;
            if (endDate.HasValue)
            {
                endDateParameter = new ObjectParameter("EndDate", endDate);
            }
            else
            {
                endDateParameter = new ObjectParameter("EndDate", typeof(System.DateTime));
            }

            return base.ExecuteFunction<routereports_spETADealerPortalDataAnalisys_Result>("routereports_spETADealerPortalDataAnalisys", beginDateParameter, endDateParameter);
        }

        /// <summary>
        /// Three optional ids, each sent as a value or as NULL typed int; the method applies no
        /// defaults and no checks of its own.
        /// </summary>
        public ObjectResult<routeReports_spRPTInboundVINs_Result> routeReports_spRPTInboundVINs(Nullable<int> userID, Nullable<int> customerID, Nullable<int> locationID)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }

            ObjectParameter customerIDParameter;
            if (customerID.HasValue)
            {
                customerIDParameter = new ObjectParameter("CustomerID", customerID);
            }
            else
            {
                customerIDParameter = new ObjectParameter("CustomerID", typeof(int));
            }

            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }

            return base.ExecuteFunction<routeReports_spRPTInboundVINs_Result>("routeReports_spRPTInboundVINs", userIDParameter, customerIDParameter, locationIDParameter);
        }

        /// <summary>
        /// The parameter name here is "vehicleID" with a lowercase first letter, matching how this
        /// import declares it, unlike the "VehicleID" used by the next method.
        /// </summary>
        public ObjectResult<routeReports_spVehicleRouteSkeletonFetchByVehicleID_Result> routeReports_spVehicleRouteSkeletonFetchByVehicleID(Nullable<int> vehicleID)
        {
            ObjectParameter vehicleIDParameter;
            if (vehicleID.HasValue)
            {
                vehicleIDParameter = new ObjectParameter("vehicleID", vehicleID);
            }
            else
            {
                vehicleIDParameter = new ObjectParameter("vehicleID", typeof(int));
            }

            return base.ExecuteFunction<routeReports_spVehicleRouteSkeletonFetchByVehicleID_Result>("routeReports_spVehicleRouteSkeletonFetchByVehicleID", vehicleIDParameter);
        }

        /// <summary>
        /// Same single-id pattern as the previous method, but with the parameter named "VehicleID"
        /// as this import declares it.
        /// </summary>
        public ObjectResult<routeReports_spRPTVehicleActualsByVehicleID_Result> routeReports_spRPTVehicleActualsByVehicleID(Nullable<int> vehicleID)
        {
            ObjectParameter vehicleIDParameter;
            if (vehicleID.HasValue)
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", vehicleID);
            }
            else
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", typeof(int));
            }

            return base.ExecuteFunction<routeReports_spRPTVehicleActualsByVehicleID_Result>("routeReports_spRPTVehicleActualsByVehicleID", vehicleIDParameter);
        }
    
        /// <summary>
        /// Built the same way as the inbound and upfitter reports: three optional ids, each turned
        /// into a valued parameter or a typed NULL int.
        /// </summary>
        public ObjectResult<routeReports_spRPTVINsAtYard_Result> routeReports_spRPTVINsAtYard(Nullable<int> userID, Nullable<int> customerID, Nullable<int> locationID)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }

            ObjectParameter customerIDParameter;
            if (customerID.HasValue)
            {
                customerIDParameter = new ObjectParameter("CustomerID", customerID);
            }
            else
            {
                customerIDParameter = new ObjectParameter("CustomerID", typeof(int));
            }

            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }

            return base.ExecuteFunction<routeReports_spRPTVINsAtYard_Result>("routeReports_spRPTVINsAtYard", userIDParameter, customerIDParameter, locationIDParameter);
        }
    
        /// <summary>
        /// Only the import name and result type set this apart from the yard report; the three
        /// parameters are built identically.
        /// </summary>
        public ObjectResult<routeReports_spRPTVINsAtUpfitter_Result> routeReports_spRPTVINsAtUpfitter(Nullable<int> userID, Nullable<int> customerID, Nullable<int> locationID)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }

            ObjectParameter customerIDParameter;
            if (customerID.HasValue)
            {
                customerIDParameter = new ObjectParameter("CustomerID", customerID);
            }
            else
            {
                customerIDParameter = new ObjectParameter("CustomerID", typeof(int));
            }

            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }

            // The result rows are typed by this import's own result class, so a change to the
            // procedure's columns requires the model and that class to change with it.
            return base.ExecuteFunction<routeReports_spRPTVINsAtUpfitter_Result>("routeReports_spRPTVINsAtUpfitter", userIDParameter, customerIDParameter, locationIDParameter);
        }
    }
}

using System;
using System.Collections;
using System.Data;
using Melsabex.Data;
using Melsabex.Library;

namespace Melsabex.RALDERIA.EltaVik.DA
{
    /// <summary>
    /// Class to manage the dealer portal.
    /// </summary>
    public class DealerPortal : DABase
    {
        /// <summary>
        /// Constructor of the class.
        /// </summary>
        public DealerPortal()
        {
        }


        /// <summary>
        /// Returns information about vehicles in transit
        /// </summary>
        /// <param name="locationID">The destination location id.</param>
        /// <param name="startDate">The start date for filtering Vehicles.</param>
        /// <param name="endDate">The end date for filtering Vehicles.</param>
        /// <param name="userID">The user ID.</param>
        /// <returns>An IDataReader object containing the vehicles matching the supplied filters.</returns>
        public static IDataReader ETASummaryInTransit(int? locationID, DateTime? startDate, DateTime? endDate, int userID)
        {
            // Each report builds its own parameter table, so these static methods share no state.
            Hashtable parameters = new Hashtable();

            // The user ID goes to the procedure with every report, along with the filters.
            parameters.Add("@UserID", userID.ToDBNull());
            // Null dates and a null location become DBNull, leaving the range or destination to
            // the procedure.
            parameters.Add("@ReportRangeStart", startDate.ToDBNull());
            parameters.Add("@ReportRangeEnd", endDate.ToDBNull());
            parameters.Add("@RouteDestinationLocationID", locationID.ToDBNull());

            // This procedure lives in the routeReports schema, not dbo. The reader is live, and
            // the caller must dispose it.
            return (IDataReader)
                    SqlData.GetData(
                    "RALDERIA",
                    "[routeReports].[spVehicleETASummaryInTransit]",
                    parameters,
                    (int)SqlData.ACTION_OPTIONS.RETURN_DR,
                    CommandType.StoredProcedure,
                    String.Empty);
        }

        /// <summary>
        /// Returns information about vehicles that have arrived at their destination
        /// </summary>
        /// <param name="startDate"> The start date for filtering Vehicles.</param>
        /// <param name="endDate"> The end date for filtering Vehicles.</param>
        /// <returns>An IDataReader object containing the vehicles matching the supplied filters.</returns>
        public static IDataReader ETASummaryArrived(int? locationID, DateTime? startDate, DateTime? endDate, int userID)
        {
            Hashtable parameters = new Hashtable();

            // Same parameters as the in-transit report, so both can be fed from one filter set.
            parameters.Add("@UserID", userID.ToDBNull());
            parameters.Add("@ReportRangeStart", startDate.ToDBNull());
            parameters.Add("@ReportRangeEnd", endDate.ToDBNull());
            parameters.Add("@RouteDestinationLocationID", locationID.ToDBNull());

            return (IDataReader)
                    SqlData.GetData(
                    "RALDERIA",
                    "[routeReports].[spVehicleETASummaryArrived]",
                    parameters,
                    (int)SqlData.ACTION_OPTIONS.RETURN_DR,
                    CommandType.StoredProcedure,
                    String.Empty);
        }

        /// <summary>
        /// Gets the contents of the InboundVehicleDetail report given the specified parameters.
        /// </summary>
        /// <returns>Vehicle Details.</returns>
        public static IDataReader InboundVehicleDetails(int locationID, DateTime? startDate, DateTime? endDate, int userID, int dealerPortalReportType)
        {
            Hashtable htbSelectParams = new Hashtable();

            htbSelectParams.Add("@UserID", userID.ToDBNull());
            htbSelectParams.Add("@ReportRangeStart", startDate.ToDBNull());
            htbSelectParams.Add("@ReportRangeEnd", endDate.ToDBNull());
            // The location here is a plain int, so a destination is always sent. In the ETA
            // reports it may be null.
            htbSelectParams.Add("@DestinationLocationID", locationID.ToDBNull());
            // The report type goes through as given. Its meaning is set by the procedure.
            htbSelectParams.Add("@ReportType", dealerPortalReportType);

            return
                (IDataReader)
                    SqlData.GetData(
                    "RALDERIA",
                    "[dbo].[spInboundVehicleDetailsByShipToLocationID]",
                    htbSelectParams,
                    (int)SqlData.ACTION_OPTIONS.RETURN_DR,
                    CommandType.StoredProcedure, "");
        }

        /// <summary>
        /// Gets the contents of the VINTransitDetail report given the specified parameters.
        /// </summary>
        /// <returns>Vehicle Details.</returns>
        public static IDataReader InboundVINTransitDetails(string vin, int userID)
        {
            Hashtable htbSelectParams = new Hashtable();

            // The VIN is sent as is, without ToDBNull.
            htbSelectParams.Add("@VIN", vin);
            htbSelectParams.Add("@UserID", userID.ToDBNull());

            return
                (IDataReader)
                    SqlData.GetData(
                    "RALDERIA",
                    "[dbo].[spInboundVINTransitDetails]",
                    htbSelectParams,
                    (int)SqlData.ACTION_OPTIONS.RETURN_DR,
                    CommandType.StoredProcedure, "");
        }

        /// <summary>
        /// Returns the transit legs of one vehicle as visible to the given user.
        /// </summary>
        /// <returns>An IDataReader object containing the legs of the vehicle.</returns>
        public static IDataReader ETASummaryVehicleLegs(int userID, int vehicleID)
        {
            Hashtable parameters = new Hashtable();

            parameters.Add("@UserID", userID.ToDBNull());
            parameters.Add("@VehicleID", vehicleID.ToDBNull());

            return (IDataReader)
                    SqlData.GetData(
                    "RALDERIA",
                    "[routeReports].[spVehicleETASummaryVehicleLegs]",
                    parameters,
                    (int)SqlData.ACTION_OPTIONS.RETURN_DR,
                    CommandType.StoredProcedure,
                    String.Empty);
        }

    }
}

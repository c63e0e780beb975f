/*
 * Builds dealer-portal report lists by running a DA.DealerPortal query and mapping each returned
 * row into a business entity. Every method follows the same path: get a data reader from the DA
 * call, read rows until none remain, copy named columns through ReplaceNull into a new object, add
 * it to a list, and dispose the reader when the using block ends. The class keeps no state, so the
 * methods are static and can be called in any order.
 */
using System;
using System.Collections.Generic;
using Melsabex.RALDERIA.EltaVik.BusinessEntity;
using Melsabex.RALDERIA.EltaVik.DA;
using Melsabex.Library;
using Melsabex.Common;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    public class DealerPortal
    {
        /// <summary>
        /// Does no setup, since every report method is static and needs no instance.
        /// </summary>
        public DealerPortal()
        {

        }

        /// <summary>
        /// Returns one ETASummary per vehicle row, either arrived or in transit, for the given
        /// location, date range and user; the nullable dates are passed on to the query unchanged.
        /// </summary>
        public static List<ETASummary> ETASummaryReport(int locationID, DateTime? startDate, DateTime? endDate, int userID, DealerPortalReportType rptType)
        {
            var returnVal = new List<ETASummary>();
            // Only ETASummaryArrived selects the arrived query; every other report type value,
            // including ones unrelated to ETA summaries, falls through to the in-transit query.
            using (var reader = rptType == DealerPortalReportType.ETASummaryArrived ? DA.DealerPortal.ETASummaryArrived(locationID, startDate, endDate, userID) : DA.DealerPortal.ETASummaryInTransit(locationID, startDate, endDate, userID))
            {
                // A query with no rows leaves the loop at once, and the method returns an empty
                // list rather than null.
                while (reader.Read())
                {
                    // Dates are read as non-nullable DateTime here, unlike the inbound reports
                    // below. SoldTODealer joins the bill-to code and name with one space, so code
                    // A1 and name North give "A1 North".
                    returnVal.Add(new ETASummary()
                        {
                            VehicleID = reader.ReplaceNull<int>("fdVehicleID"),
                            ATA = reader.ReplaceNull<DateTime>("fdActualRouteArrivalDate"),
                            DepartureDate = reader.ReplaceNull<DateTime>("fdActualOriginDepartureDate"),
                            DynamicETA = reader.ReplaceNull<DateTime>("fdEstimatedArrivalDate"),
                            InitialETA = reader.ReplaceNull<DateTime>("fdScheduledETA"),
                            ModelCode = reader.ReplaceNull<string>("fdModelCode"),
                            Origin = reader.ReplaceNull<string>("fdOrigin"),
                            Series = reader.ReplaceNull<string>("fdSeries"),
                            ShipToDealerCode = reader.ReplaceNull<string>("fdShipToDealerCode"),
                            ShipTODealerName = reader.ReplaceNull<string>("fdShipToDealerName"),
                            SoldTODealer = reader.ReplaceNull<string>("fdBillToDealerCode") + " " + reader.ReplaceNull<string>("fdBillToDealerName"),
                            Status = reader.ReplaceNull<string>("fdDelayedStatus"),
                            VIN = reader.ReplaceNull<string>("fdWholeVIN"),
                            Year = reader.ReplaceNull<string>("fdYear"),
                            Destination = reader.ReplaceNull<string>("fdDestination"),
                            CurrentLocation = reader.ReplaceNull<string>("fdStatusLocation"),
                            StatusIndicator = reader.ReplaceNull<string>("fdIndicator"),
                            VINModelName = reader.ReplaceNull<string>("fdVINModelName"),
                            VINModelCode = reader.ReplaceNull<string>("fdVINModel"),
                            DealerNotes = reader.ReplaceNull<string>("fdDealerNotes")
                        });
                }
            }
            return returnVal;
        }

        /// <summary>
        /// Lists the transport legs of one vehicle for a user, with planned and actual dates, leg
        /// numbering, the load vehicle, and day counts read as decimals so fractional days are
        /// kept.
        /// </summary>
        public static List<ETASummaryVehicleLeg> VehicleLegDetails(int userID, int vehicleID)
        {
            var returnVal = new List<ETASummaryVehicleLeg>();
            // The reader is disposed when the using block ends even if mapping a row throws, and
            // in that case no partial list is returned.
            using (var reader = DA.DealerPortal.ETASummaryVehicleLegs(userID, vehicleID))
            {
                while (reader.Read())
                {
                    // Column names here mix casing, such as origin and fdvehiclelegnumber, and are
                    // looked up exactly as written against the columns the query returns.
                    returnVal.Add(new ETASummaryVehicleLeg()
                        {
                            VehicleLegID = reader.ReplaceNull<int>("fdVehicleLegID"),
                            ATA = reader.ReplaceNull<DateTime>("fdActualArrivalDate"),
                            InitialETA = reader.ReplaceNull<DateTime>("fdScheduledETA"),
                            DynamicETA = reader.ReplaceNull<DateTime>("fdEstimatedArrivalDate"),
                            InitialETD = reader.ReplaceNull<DateTime>("fdScheduledETD"),
                            ETD = reader.ReplaceNull<DateTime>("fdEstimatedDepartureDate"),
                            Origin = reader.ReplaceNull<string>("origin"),
                            Destination = reader.ReplaceNull<string>("destination"),
                            ATD = reader.ReplaceNull<DateTime>("fdActualDepartureDate"),
                            ShipToDealerCode = reader.ReplaceNull<string>("fdShipToDealerCode"),
                            LegNumber = reader.ReplaceNull<int>("fdvehiclelegnumber"),
                            LoadVehicleID = reader.ReplaceNull<int>("fdloadvehicleid"),
                            EstOriginDwellDays = reader.ReplaceNull<decimal>("fdOriginDwellDays"),
                            EstimatedTransitDays = reader.ReplaceNull<decimal>("fdEstimatedTransitDays"),
                            ActualTransitDays = reader.ReplaceNull<decimal>("fdActualTransitDays"),
                            ActOriginDwell = reader.ReplaceNull<decimal>("fdActualOriginDwellDays"),
                            TransportationModeID = reader.ReplaceNull<int>("fdTransportationModeID")
                        });
                }
            }
            return returnVal;
        }

        /// <summary>
        /// Passes the report type to the query as its integer value, so the query receives the
        /// enum's numeric value and renumbering the enum changes what the query is given.
        /// </summary>
        public static List<InboundVehicleDetails> InboundVehicleDetailsReport(int locationID, DateTime? startDate, DateTime? endDate, int userID, DealerPortalReportType dealerPortalReportType)
        {
            var returnVal = new List<InboundVehicleDetails>();
            using (var reader = DA.DealerPortal.InboundVehicleDetails(locationID, startDate, endDate, userID, dealerPortalReportType.To<int>()))
            {
                while (reader.Read())
                {
                    // Dates here are read as DateTime?, so a row can carry no arrival, departure
                    // or scheduled date; SoldToDealer is built the same way as in
                    // ETASummaryReport.
                    returnVal.Add(new InboundVehicleDetails()
                        {
                            VehicleID = reader.ReplaceNull<int>("fdVehicleID"),
                            ATA = reader.ReplaceNull<DateTime?>("fdActualArrivalDate"),
                            ATD = reader.ReplaceNull<DateTime?>("fdActualDepartureDate"),
                            ETA = reader.ReplaceNull<DateTime?>("fdScheduledArrivalDate"),
                            Origin = reader.ReplaceNull<string>("fdOrigin"),
                            Destination = reader.ReplaceNull<string>("fdDestination"),
                            ShipToDealerCode = reader.ReplaceNull<string>("fdShipToDealerCode"),
                            ShipTODealerName = reader.ReplaceNull<string>("fdShipToDealerName"),
                            SoldToDealer = reader.ReplaceNull<string>("fdBillToDealerCode") + " " + reader.ReplaceNull<string>("fdBillToDealerName"),
                            StatusComments = reader.ReplaceNull<string>("fdStatusComments"),
                            VIN = reader.ReplaceNull<string>("fdWholeVIN"),
                            VINModelName = reader.ReplaceNull<string>("fdVINModelName")
                        });
                }
            }
            return returnVal;
        }

        /// <summary>
        /// Looks up transit details for one VIN rather than a location and date range, mapping the
        /// same columns as InboundVehicleDetailsReport plus Status from fdVINStatus; the two
        /// mappings are written out separately, so a column change has to be made in both.
        /// </summary>
        public static List<InboundVehicleDetails> InboundVINTransitDetailsReport(string vin, int userID)
        {
            var returnVal = new List<InboundVehicleDetails>();
            using (var reader = DA.DealerPortal.InboundVINTransitDetails(vin, userID))
            {
                while (reader.Read())
                {
                    returnVal.Add(new InboundVehicleDetails()
                        {
                            VehicleID = reader.ReplaceNull<int>("fdVehicleID"),
                            ATA = reader.ReplaceNull<DateTime?>("fdActualArrivalDate"),
                            ATD = reader.ReplaceNull<DateTime?>("fdActualDepartureDate"),
                            ETA = reader.ReplaceNull<DateTime?>("fdScheduledArrivalDate"),
                            Origin = reader.ReplaceNull<string>("fdOrigin"),
                            Destination = reader.ReplaceNull<string>("fdDestination"),
                            ShipToDealerCode = reader.ReplaceNull<string>("fdShipToDealerCode"),
                            ShipTODealerName = reader.ReplaceNull<string>("fdShipToDealerName"),
                            SoldToDealer = reader.ReplaceNull<string>("fdBillToDealerCode") + " " + reader.ReplaceNull<string>("fdBillToDealerName"),
                            StatusComments = reader.ReplaceNull<string>("fdStatusComments"),
                            VIN = reader.ReplaceNull<string>("fdWholeVIN"),
                            VINModelName = reader.ReplaceNull<string>("fdVINModelName"),
                            Status = reader.ReplaceNull<string>("fdVINStatus")
                        });
                }
            }
            return returnVal;
        }
    }
}

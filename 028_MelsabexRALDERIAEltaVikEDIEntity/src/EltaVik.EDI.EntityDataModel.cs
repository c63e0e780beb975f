/*
 * Wraps a set of stored database routines for EDI staging tables as typed C# methods on a partial
 * context class, so callers never build commands themselves. Every method turns each argument into
 * a named ObjectParameter and then calls the base context's ExecuteFunction with a fixed
 * function-import name. The methods fall into insert and select-unprocessed pairs for several
 * stages, plus a select-rejected, a reprocess and a search call for the vessel departure stage.
 * Nothing is kept between calls; all state lives in the database and in the context these members
 * extend. Nothing in this code enforces an order among the calls.
 */
namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel {
    using System;
    using System.Data.Objects.DataClasses;


    public partial class EDIFVSCMS_Import_Entities : BaseContext {
        /// <summary>
        /// Stages one vessel-schedule record with nine fields by calling the import of the same
        /// name. Each argument becomes one ObjectParameter, and the returned ObjectResult holds a
        /// single nullable int column whose meaning is set by the database routine, not here. Null
        /// arguments do not drop their parameter: they become typed nulls, so the routine always
        /// receives all nine names.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> import_spVesselSchedule323VesselStageInsert(Nullable<int> eDIImportBatchID, Nullable<int> eDIPartnerID, string vesselCodeQualifier, string vesselCode, string vesselName, string countryCode, string voyageNumber, string sCAC, string remarks)
        {
            // Declared without a value and assigned in both branches below; C# definite assignment
            // needs exactly this before the variable is used in the ExecuteFunction call.
            System.Data.Objects.ObjectParameter eDIImportBatchIDParameter;


            // Only a nullable that has a value is passed as a value. For example, eDIImportBatchID
            // = 42 produces a parameter named EDIImportBatchID holding 42.
            if (eDIImportBatchID.HasValue)
            {
                eDIImportBatchIDParameter = new System.Data.Objects.ObjectParameter("EDIImportBatchID", eDIImportBatchID);
            }
            else
            {
                // With no value, the (name, Type) constructor creates a parameter with a null
                // value and type int, so the parameter still exists with a known type. Passing the
                // bare null would carry no type information.
                eDIImportBatchIDParameter = new System.Data.Objects.ObjectParameter("EDIImportBatchID", typeof(int));
            }


            System.Data.Objects.ObjectParameter eDIPartnerIDParameter;


            // Same rule as the batch ID: a partner ID of 7 is sent as 7, and a missing one is sent
            // as an int-typed null rather than being left out.
            if (eDIPartnerID.HasValue)
            {
                eDIPartnerIDParameter = new System.Data.Objects.ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else
            {
                eDIPartnerIDParameter = new System.Data.Objects.ObjectParameter("EDIPartnerID", typeof(int));
            }


            System.Data.Objects.ObjectParameter vesselCodeQualifierParameter;


            // Strings are tested only against null, so an empty string "" is sent as a real value,
            // not as a null. Any trimming or blank-to-null conversion must happen before this
            // call.
            if (vesselCodeQualifier != null)
            {
                vesselCodeQualifierParameter = new System.Data.Objects.ObjectParameter("VesselCodeQualifier", vesselCodeQualifier);
            }
            else
            {
                // A null string becomes a string-typed null parameter, so all string parameters
                // follow the same pattern as the nullable ints above.
                vesselCodeQualifierParameter = new System.Data.Objects.ObjectParameter("VesselCodeQualifier", typeof(string));
            }


            System.Data.Objects.ObjectParameter vesselCodeParameter;


            if (vesselCode != null)
            {
                vesselCodeParameter = new System.Data.Objects.ObjectParameter("VesselCode", vesselCode);
            }
            else
            {
                vesselCodeParameter = new System.Data.Objects.ObjectParameter("VesselCode", typeof(string));
            }


            System.Data.Objects.ObjectParameter vesselNameParameter;


            if (vesselName != null)
            {
                vesselNameParameter = new System.Data.Objects.ObjectParameter("VesselName", vesselName);
            }
            else
            {
                vesselNameParameter = new System.Data.Objects.ObjectParameter("VesselName", typeof(string));
            }


            System.Data.Objects.ObjectParameter countryCodeParameter;


            if (countryCode != null)
            {
                countryCodeParameter = new System.Data.Objects.ObjectParameter("CountryCode", countryCode);
            }
            else
            {
                countryCodeParameter = new System.Data.Objects.ObjectParameter("CountryCode", typeof(string));
            }


            System.Data.Objects.ObjectParameter voyageNumberParameter;


            if (voyageNumber != null)
            {
                voyageNumberParameter = new System.Data.Objects.ObjectParameter("VoyageNumber", voyageNumber);
            }
            else
            {
                voyageNumberParameter = new System.Data.Objects.ObjectParameter("VoyageNumber", typeof(string));
            }


            System.Data.Objects.ObjectParameter sCACParameter;


            // The parameter name "SCAC" is written out in upper case, while the C# argument is
            // sCAC. The string, not the argument name, is what reaches the import, so renaming the
            // argument changes nothing on the database side.
            if (sCAC != null)
            {
                sCACParameter = new System.Data.Objects.ObjectParameter("SCAC", sCAC);
            }
            else
            {
                sCACParameter = new System.Data.Objects.ObjectParameter("SCAC", typeof(string));
            }


            System.Data.Objects.ObjectParameter remarksParameter;


            if (remarks != null)
            {
                remarksParameter = new System.Data.Objects.ObjectParameter("Remarks", remarks);
            }
            else
            {
                remarksParameter = new System.Data.Objects.ObjectParameter("Remarks", typeof(string));
            }

            // The first string must match a function import known to the model. A misspelling
            // compiles but fails only when the call runs. The nine parameters are passed in the
            // same order as the method's arguments; adding a field means building its parameter
            // above and appending it here.
            return base.ExecuteFunction<Nullable<int>>("import_spVesselSchedule323VesselStageInsert", eDIImportBatchIDParameter, eDIPartnerIDParameter, vesselCodeQualifierParameter, vesselCodeParameter, vesselNameParameter, countryCodeParameter, voyageNumberParameter, sCACParameter, remarksParameter);
        }
    
        /// <summary>
        /// Reads staged vessel-schedule rows for one partner, capped by a retry count, as typed
        /// result objects. The filtering and the retry rule live in the database routine. Either
        /// argument may be null, and it is then sent as an int-typed null whose handling is up to
        /// that routine.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spVesselSchedule323VesselStageSelectUnprocessed_Result> import_spVesselSchedule323VesselStageSelectUnprocessed(Nullable<int> eDIPartnerID, Nullable<int> maxRetryCount)
        {
            System.Data.Objects.ObjectParameter eDIPartnerIDParameter;


            if (eDIPartnerID.HasValue)
            {
                // A partner ID with a value, such as 7, is sent as 7 under the name EDIPartnerID,
                // the same parameter name the insert above uses.
                eDIPartnerIDParameter = new System.Data.Objects.ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else
            {
                eDIPartnerIDParameter = new System.Data.Objects.ObjectParameter("EDIPartnerID", typeof(int));
            }


            System.Data.Objects.ObjectParameter maxRetryCountParameter;


            // maxRetryCount = 3 is sent as 3. When null, the routine receives a typed null instead
            // of a number, which is not the same as sending 0.
            if (maxRetryCount.HasValue)
            {
                maxRetryCountParameter = new System.Data.Objects.ObjectParameter("MaxRetryCount", maxRetryCount);
            }
            else
            {
                maxRetryCountParameter = new System.Data.Objects.ObjectParameter("MaxRetryCount", typeof(int));
            }

            // ObjectResult from Entity Framework can be enumerated only once. A caller that needs
            // the rows twice, or after the context is disposed, should copy them first, for
            // example with ToList.
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spVesselSchedule323VesselStageSelectUnprocessed_Result>("import_spVesselSchedule323VesselStageSelectUnprocessed", eDIPartnerIDParameter, maxRetryCountParameter);
        }
    
        /// <summary>
        /// Stages one booking confirmation record with eight fields. It follows the same
        /// null-to-typed-parameter pattern as the vessel-schedule insert, and it returns the
        /// routine's single nullable int column.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> import_spVesselBookingRequestConfirmation301StageInsert(Nullable<int> eDIImportBatchID, Nullable<int> eDIPartnerID, string bookingNumber, string vessel, string voyage, string vIN, string reservationActionCode, Nullable<System.DateTime> reservationActionDate)
        {
            System.Data.Objects.ObjectParameter eDIImportBatchIDParameter;


            if (eDIImportBatchID.HasValue)
            {
                eDIImportBatchIDParameter = new System.Data.Objects.ObjectParameter("EDIImportBatchID", eDIImportBatchID);
            }
            else
            {
                eDIImportBatchIDParameter = new System.Data.Objects.ObjectParameter("EDIImportBatchID", typeof(int));
            }


            System.Data.Objects.ObjectParameter eDIPartnerIDParameter;


            if (eDIPartnerID.HasValue)
            {
                eDIPartnerIDParameter = new System.Data.Objects.ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else
            {
                eDIPartnerIDParameter = new System.Data.Objects.ObjectParameter("EDIPartnerID", typeof(int));
            }


            System.Data.Objects.ObjectParameter bookingNumberParameter;


            // The booking number is sent unchanged. An empty string reaches the routine as "", and
            // only a null reaches it as a string-typed null.
            if (bookingNumber != null)
            {
                bookingNumberParameter = new System.Data.Objects.ObjectParameter("BookingNumber", bookingNumber);
            }
            else
            {
                bookingNumberParameter = new System.Data.Objects.ObjectParameter("BookingNumber", typeof(string));
            }


            System.Data.Objects.ObjectParameter vesselParameter;


            if (vessel != null)
            {
                vesselParameter = new System.Data.Objects.ObjectParameter("Vessel", vessel);
            }
            else
            {
                vesselParameter = new System.Data.Objects.ObjectParameter("Vessel", typeof(string));
            }


            System.Data.Objects.ObjectParameter voyageParameter;


            if (voyage != null)
            {
                voyageParameter = new System.Data.Objects.ObjectParameter("Voyage", voyage);
            }
            else
            {
                voyageParameter = new System.Data.Objects.ObjectParameter("Voyage", typeof(string));
            }


            System.Data.Objects.ObjectParameter vINParameter;


            // The VIN value is not checked for length or format here, so any non-null string,
            // including one of the wrong length, is forwarded as it is.
            if (vIN != null)
            {
                vINParameter = new System.Data.Objects.ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new System.Data.Objects.ObjectParameter("VIN", typeof(string));
            }


            System.Data.Objects.ObjectParameter reservationActionCodeParameter;


            if (reservationActionCode != null)
            {
                reservationActionCodeParameter = new System.Data.Objects.ObjectParameter("ReservationActionCode", reservationActionCode);
            }
            else
            {
                reservationActionCodeParameter = new System.Data.Objects.ObjectParameter("ReservationActionCode", typeof(string));
            }


            System.Data.Objects.ObjectParameter reservationActionDateParameter;


            // This is the only nullable DateTime in this method. A value is passed as a date,
            // unlike the departure insert further down, which takes its dates as strings.
            if (reservationActionDate.HasValue)
            {
                reservationActionDateParameter = new System.Data.Objects.ObjectParameter("ReservationActionDate", reservationActionDate);
            }
            else
            {
                // A missing date becomes a null parameter of type System.DateTime, so the routine
                // still sees a date-typed ReservationActionDate.
                reservationActionDateParameter = new System.Data.Objects.ObjectParameter("ReservationActionDate", typeof(System.DateTime));
            }

            // Eight parameters are passed under names matching the routine's parameters. As with
            // the other inserts, what the returned int holds is decided by the database routine.
            return base.ExecuteFunction<Nullable<int>>("import_spVesselBookingRequestConfirmation301StageInsert", eDIImportBatchIDParameter, eDIPartnerIDParameter, bookingNumberParameter, vesselParameter, voyageParameter, vINParameter, reservationActionCodeParameter, reservationActionDateParameter);
        }
    
        /// <summary>
        /// Reads unprocessed booking confirmation rows for one partner with a retry cap. Its
        /// parameters are the same two names with the same null handling as the vessel-schedule
        /// select, but its result type is specific to this stage.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spVesselBookingRequestConfirmation301StageSelectUnprocessed_Result> import_spVesselBookingRequestConfirmation301StageSelectUnprocessed(Nullable<int> eDIPartnerID, Nullable<int> maxRetryCount)
        {
            System.Data.Objects.ObjectParameter eDIPartnerIDParameter;


            if (eDIPartnerID.HasValue)
            {
                eDIPartnerIDParameter = new System.Data.Objects.ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else
            {
                eDIPartnerIDParameter = new System.Data.Objects.ObjectParameter("EDIPartnerID", typeof(int));
            }


            System.Data.Objects.ObjectParameter maxRetryCountParameter;


            // As in every select-unprocessed call, a null maxRetryCount is sent as a typed null
            // rather than defaulted in C#.
            if (maxRetryCount.HasValue)
            {
                maxRetryCountParameter = new System.Data.Objects.ObjectParameter("MaxRetryCount", maxRetryCount);
            }
            else
            {
                maxRetryCountParameter = new System.Data.Objects.ObjectParameter("MaxRetryCount", typeof(int));
            }

            // The returned rows have their own result type for this stage and cannot be used in
            // place of the vessel-schedule select's results.
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spVesselBookingRequestConfirmation301StageSelectUnprocessed_Result>("import_spVesselBookingRequestConfirmation301StageSelectUnprocessed", eDIPartnerIDParameter, maxRetryCountParameter);
        }
    
        /// <summary>
        /// Stages one post-load departure record with seventeen fields, which is the widest
        /// argument list among the EDI-partner inserts. The departure and arrival dates and times
        /// arrive as plain strings and are forwarded without parsing, so any format checking or
        /// conversion is left to the caller or to the database routine.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> import_spVesselPostLoadDeparture315StageInsert(Nullable<int> eDIImportBatchID, Nullable<int> eDIPartnerID, string shipmentStatusCode, string billOfLading, string bookingNumber, string vIN, string vessel, string voyage, string vesselName, string originCode, string originName, string destinationCode, string destinationName, string actualDateofDeparture, string actualTimeofDeparture, string estimatedDateofArrival, string estimatedTimeofArrival)
        {
            System.Data.Objects.ObjectParameter eDIImportBatchIDParameter;


            if (eDIImportBatchID.HasValue)
            {
                eDIImportBatchIDParameter = new System.Data.Objects.ObjectParameter("EDIImportBatchID", eDIImportBatchID);
            }
            else
            {
                eDIImportBatchIDParameter = new System.Data.Objects.ObjectParameter("EDIImportBatchID", typeof(int));
            }


            System.Data.Objects.ObjectParameter eDIPartnerIDParameter;


            if (eDIPartnerID.HasValue)
            {
                eDIPartnerIDParameter = new System.Data.Objects.ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else
            {
                eDIPartnerIDParameter = new System.Data.Objects.ObjectParameter("EDIPartnerID", typeof(int));
            }


            System.Data.Objects.ObjectParameter shipmentStatusCodeParameter;


            // The shipment status code is passed as given. Any mapping of codes to meanings
            // happens outside this method.
            if (shipmentStatusCode != null)
            {
                shipmentStatusCodeParameter = new System.Data.Objects.ObjectParameter("ShipmentStatusCode", shipmentStatusCode);
            }
            else
            {
                shipmentStatusCodeParameter = new System.Data.Objects.ObjectParameter("ShipmentStatusCode", typeof(string));
            }


            System.Data.Objects.ObjectParameter billOfLadingParameter;


            if (billOfLading != null)
            {
                billOfLadingParameter = new System.Data.Objects.ObjectParameter("BillOfLading", billOfLading);
            }
            else
            {
                billOfLadingParameter = new System.Data.Objects.ObjectParameter("BillOfLading", typeof(string));
            }


            System.Data.Objects.ObjectParameter bookingNumberParameter;


            // A booking number is carried here as well as in the booking confirmation insert. Both
            // use the parameter name BookingNumber.
            if (bookingNumber != null)
            {
                bookingNumberParameter = new System.Data.Objects.ObjectParameter("BookingNumber", bookingNumber);
            }
            else
            {
                bookingNumberParameter = new System.Data.Objects.ObjectParameter("BookingNumber", typeof(string));
            }


            System.Data.Objects.ObjectParameter vINParameter;


            if (vIN != null)
            {
                vINParameter = new System.Data.Objects.ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new System.Data.Objects.ObjectParameter("VIN", typeof(string));
            }


            System.Data.Objects.ObjectParameter vesselParameter;


            // Vessel and VesselName are separate parameters. A caller that has only one of them
            // can leave the other null and it will be sent as a string-typed null.
            if (vessel != null)
            {
                vesselParameter = new System.Data.Objects.ObjectParameter("Vessel", vessel);
            }
            else
            {
                vesselParameter = new System.Data.Objects.ObjectParameter("Vessel", typeof(string));
            }


            System.Data.Objects.ObjectParameter voyageParameter;


            if (voyage != null)
            {
                voyageParameter = new System.Data.Objects.ObjectParameter("Voyage", voyage);
            }
            else
            {
                voyageParameter = new System.Data.Objects.ObjectParameter("Voyage", typeof(string));
            }


            System.Data.Objects.ObjectParameter vesselNameParameter;


            if (vesselName != null)
            {
                vesselNameParameter = new System.Data.Objects.ObjectParameter("VesselName", vesselName);
            }
            else
            {
                vesselNameParameter = new System.Data.Objects.ObjectParameter("VesselName", typeof(string));
            }


            System.Data.Objects.ObjectParameter originCodeParameter;


            // The origin and destination each have a code and a name, sent as four independent
            // parameters. No consistency between a code and its name is checked here.
            if (originCode != null)
            {
                originCodeParameter = new System.Data.Objects.ObjectParameter("OriginCode", originCode);
            }
            else
            {
                originCodeParameter = new System.Data.Objects.ObjectParameter("OriginCode", typeof(string));
            }


            System.Data.Objects.ObjectParameter originNameParameter;


            if (originName != null)
            {
                originNameParameter = new System.Data.Objects.ObjectParameter("OriginName", originName);
            }
            else
            {
                originNameParameter = new System.Data.Objects.ObjectParameter("OriginName", typeof(string));
            }


            System.Data.Objects.ObjectParameter destinationCodeParameter;


            if (destinationCode != null)
            {
                destinationCodeParameter = new System.Data.Objects.ObjectParameter("DestinationCode", destinationCode);
            }
            else
            {
                destinationCodeParameter = new System.Data.Objects.ObjectParameter("DestinationCode", typeof(string));
            }


            System.Data.Objects.ObjectParameter destinationNameParameter;


            if (destinationName != null)
            {
                destinationNameParameter = new System.Data.Objects.ObjectParameter("DestinationName", destinationName);
            }
            else
            {
                destinationNameParameter = new System.Data.Objects.ObjectParameter("DestinationName", typeof(string));
            }


            System.Data.Objects.ObjectParameter actualDateofDepartureParameter;


            // The departure date is a string here, not a DateTime. A value such as "" or an
            // unparseable text is sent as it stands, and only null turns into a typed null.
            if (actualDateofDeparture != null)
            {
                actualDateofDepartureParameter = new System.Data.Objects.ObjectParameter("ActualDateofDeparture", actualDateofDeparture);
            }
            else
            {
                actualDateofDepartureParameter = new System.Data.Objects.ObjectParameter("ActualDateofDeparture", typeof(string));
            }


            System.Data.Objects.ObjectParameter actualTimeofDepartureParameter;


            // Time of departure is a separate string from the date. Joining the two into a single
            // moment, if needed, is not done in this method.
            if (actualTimeofDeparture != null)
            {
                actualTimeofDepartureParameter = new System.Data.Objects.ObjectParameter("ActualTimeofDeparture", actualTimeofDeparture);
            }
            else
            {
                actualTimeofDepartureParameter = new System.Data.Objects.ObjectParameter("ActualTimeofDeparture", typeof(string));
            }


            System.Data.Objects.ObjectParameter estimatedDateofArrivalParameter;


            // The estimated arrival date and time follow the same string-only rule as the actual
            // departure fields above.
            if (estimatedDateofArrival != null)
            {
                estimatedDateofArrivalParameter = new System.Data.Objects.ObjectParameter("EstimatedDateofArrival", estimatedDateofArrival);
            }
            else
            {
                estimatedDateofArrivalParameter = new System.Data.Objects.ObjectParameter("EstimatedDateofArrival", typeof(string));
            }


            System.Data.Objects.ObjectParameter estimatedTimeofArrivalParameter;


            if (estimatedTimeofArrival != null)
            {
                estimatedTimeofArrivalParameter = new System.Data.Objects.ObjectParameter("EstimatedTimeofArrival", estimatedTimeofArrival);
            }
            else
            {
                estimatedTimeofArrivalParameter = new System.Data.Objects.ObjectParameter("EstimatedTimeofArrival", typeof(string));
            }

            // Seventeen parameters are listed in the same order as the arguments. Each one is
            // built above with its own null branch, so adding a field takes both a new block and
            // an entry in this list.
            return base.ExecuteFunction<Nullable<int>>("import_spVesselPostLoadDeparture315StageInsert", eDIImportBatchIDParameter, eDIPartnerIDParameter, shipmentStatusCodeParameter, billOfLadingParameter, bookingNumberParameter, vINParameter, vesselParameter, voyageParameter, vesselNameParameter, originCodeParameter, originNameParameter, destinationCodeParameter, destinationNameParameter, actualDateofDepartureParameter, actualTimeofDepartureParameter, estimatedDateofArrivalParameter, estimatedTimeofArrivalParameter);
        }
    
        /// <summary>
        /// Reads unprocessed post-load departure rows for one partner with a retry cap. Its shape
        /// and null handling are identical to the other partner-filtered selects, and only the
        /// import name and result type differ.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spVesselPostLoadDeparture315StageSelectUnprocessed_Result> import_spVesselPostLoadDeparture315StageSelectUnprocessed(Nullable<int> eDIPartnerID, Nullable<int> maxRetryCount)
        {
            System.Data.Objects.ObjectParameter eDIPartnerIDParameter;


            if (eDIPartnerID.HasValue)
            {
                eDIPartnerIDParameter = new System.Data.Objects.ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else
            {
                eDIPartnerIDParameter = new System.Data.Objects.ObjectParameter("EDIPartnerID", typeof(int));
            }


            System.Data.Objects.ObjectParameter maxRetryCountParameter;


            if (maxRetryCount.HasValue)
            {
                maxRetryCountParameter = new System.Data.Objects.ObjectParameter("MaxRetryCount", maxRetryCount);
            }
            else
            {
                maxRetryCountParameter = new System.Data.Objects.ObjectParameter("MaxRetryCount", typeof(int));
            }

            // The typed result rows come straight from the routine. As with the other selects, the
            // ObjectResult should be enumerated only once.
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spVesselPostLoadDeparture315StageSelectUnprocessed_Result>("import_spVesselPostLoadDeparture315StageSelectUnprocessed", eDIPartnerIDParameter, maxRetryCountParameter);
        }
    
        /// <summary>
        /// Stages one wholesale event record with eighteen fields. Unlike the other inserts, it
        /// returns a nullable decimal column, so callers must not read the result as an int. It
        /// takes no import batch ID or partner ID; instead it carries source, event and location
        /// IDs plus event and work dates.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<decimal>> import_spCasperWholesaleStageInsert(Nullable<int> casperSourceID, Nullable<int> eventSourceID, string vIN, Nullable<int> casperEventTypeID, Nullable<int> carrierID, Nullable<System.DateTime> eventDate, string @operator, Nullable<int> shift, Nullable<decimal> tZOffset, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> userID, Nullable<int> statusID, Nullable<int> parkZoneID, string bayLocation, string comment, string driver, Nullable<int> dQCReprocessCount)
        {
            System.Data.Objects.ObjectParameter casperSourceIDParameter;


            if (casperSourceID.HasValue)
            {
                casperSourceIDParameter = new System.Data.Objects.ObjectParameter("CasperSourceID", casperSourceID);
            }
            else
            {
                casperSourceIDParameter = new System.Data.Objects.ObjectParameter("CasperSourceID", typeof(int));
            }


            System.Data.Objects.ObjectParameter eventSourceIDParameter;


            if (eventSourceID.HasValue)
            {
                eventSourceIDParameter = new System.Data.Objects.ObjectParameter("EventSourceID", eventSourceID);
            }
            else
            {
                eventSourceIDParameter = new System.Data.Objects.ObjectParameter("EventSourceID", typeof(int));
            }


            System.Data.Objects.ObjectParameter vINParameter;


            // A VIN that is null becomes a string-typed null, while an empty string is sent as "",
            // the same rule as in the other inserts.
            if (vIN != null)
            {
                vINParameter = new System.Data.Objects.ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new System.Data.Objects.ObjectParameter("VIN", typeof(string));
            }


            System.Data.Objects.ObjectParameter casperEventTypeIDParameter;


            if (casperEventTypeID.HasValue)
            {
                casperEventTypeIDParameter = new System.Data.Objects.ObjectParameter("CasperEventTypeID", casperEventTypeID);
            }
            else
            {
                casperEventTypeIDParameter = new System.Data.Objects.ObjectParameter("CasperEventTypeID", typeof(int));
            }


            System.Data.Objects.ObjectParameter carrierIDParameter;


            if (carrierID.HasValue)
            {
                carrierIDParameter = new System.Data.Objects.ObjectParameter("CarrierID", carrierID);
            }
            else
            {
                carrierIDParameter = new System.Data.Objects.ObjectParameter("CarrierID", typeof(int));
            }


            System.Data.Objects.ObjectParameter eventDateParameter;


            // A null event date becomes a DateTime-typed null parameter named EventDate.
            if (eventDate.HasValue)
            {
                eventDateParameter = new System.Data.Objects.ObjectParameter("EventDate", eventDate);
            }
            else
            {
                eventDateParameter = new System.Data.Objects.ObjectParameter("EventDate", typeof(System.DateTime));
            }


            System.Data.Objects.ObjectParameter operatorParameter;


            // The argument is written @operator because operator is a C# keyword. The parameter
            // name it is sent under is the plain string "Operator".
            if (@operator != null)
            {
                operatorParameter = new System.Data.Objects.ObjectParameter("Operator", @operator);
            }
            else
            {
                operatorParameter = new System.Data.Objects.ObjectParameter("Operator", typeof(string));
            }


            System.Data.Objects.ObjectParameter shiftParameter;


            if (shift.HasValue)
            {
                shiftParameter = new System.Data.Objects.ObjectParameter("Shift", shift);
            }
            else
            {
                shiftParameter = new System.Data.Objects.ObjectParameter("Shift", typeof(int));
            }


            System.Data.Objects.ObjectParameter tZOffsetParameter;


            // TZOffset is a decimal, so fractional offsets such as 5.5 can be passed without
            // rounding. A missing offset is sent as a decimal-typed null.
            if (tZOffset.HasValue)
            {
                tZOffsetParameter = new System.Data.Objects.ObjectParameter("TZOffset", tZOffset);
            }
            else
            {
                tZOffsetParameter = new System.Data.Objects.ObjectParameter("TZOffset", typeof(decimal));
            }


            System.Data.Objects.ObjectParameter locationIDParameter;


            if (locationID.HasValue)
            {
                locationIDParameter = new System.Data.Objects.ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
            }


            System.Data.Objects.ObjectParameter workDateParameter;


            // WorkDate is a separate DateTime from EventDate. Both are passed as given, and
            // neither is adjusted by TZOffset here.
            if (workDate.HasValue)
            {
                workDateParameter = new System.Data.Objects.ObjectParameter("WorkDate", workDate);
            }
            else
            {
                workDateParameter = new System.Data.Objects.ObjectParameter("WorkDate", typeof(System.DateTime));
            }


            System.Data.Objects.ObjectParameter userIDParameter;


            if (userID.HasValue)
            {
                userIDParameter = new System.Data.Objects.ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new System.Data.Objects.ObjectParameter("UserID", typeof(int));
            }


            System.Data.Objects.ObjectParameter statusIDParameter;


            if (statusID.HasValue)
            {
                statusIDParameter = new System.Data.Objects.ObjectParameter("StatusID", statusID);
            }
            else
            {
                statusIDParameter = new System.Data.Objects.ObjectParameter("StatusID", typeof(int));
            }


            System.Data.Objects.ObjectParameter parkZoneIDParameter;


            if (parkZoneID.HasValue)
            {
                parkZoneIDParameter = new System.Data.Objects.ObjectParameter("ParkZoneID", parkZoneID);
            }
            else
            {
                parkZoneIDParameter = new System.Data.Objects.ObjectParameter("ParkZoneID", typeof(int));
            }


            System.Data.Objects.ObjectParameter bayLocationParameter;


            if (bayLocation != null)
            {
                bayLocationParameter = new System.Data.Objects.ObjectParameter("BayLocation", bayLocation);
            }
            else
            {
                bayLocationParameter = new System.Data.Objects.ObjectParameter("BayLocation", typeof(string));
            }


            System.Data.Objects.ObjectParameter commentParameter;


            if (comment != null)
            {
                commentParameter = new System.Data.Objects.ObjectParameter("Comment", comment);
            }
            else
            {
                commentParameter = new System.Data.Objects.ObjectParameter("Comment", typeof(string));
            }


            System.Data.Objects.ObjectParameter driverParameter;


            if (driver != null)
            {
                driverParameter = new System.Data.Objects.ObjectParameter("Driver", driver);
            }
            else
            {
                driverParameter = new System.Data.Objects.ObjectParameter("Driver", typeof(string));
            }


            System.Data.Objects.ObjectParameter dQCReprocessCountParameter;


            // The reprocess count is passed in from the caller. This method does not increment or
            // compare it; any use of it is up to the database routine.
            if (dQCReprocessCount.HasValue)
            {
                dQCReprocessCountParameter = new System.Data.Objects.ObjectParameter("DQCReprocessCount", dQCReprocessCount);
            }
            else
            {
                dQCReprocessCountParameter = new System.Data.Objects.ObjectParameter("DQCReprocessCount", typeof(int));
            }

            // The generic argument Nullable<decimal> must match the column type the routine
            // returns. Changing it to int here without changing the routine would break
            // materialization when the call runs.
            return base.ExecuteFunction<Nullable<decimal>>("import_spCasperWholesaleStageInsert", casperSourceIDParameter, eventSourceIDParameter, vINParameter, casperEventTypeIDParameter, carrierIDParameter, eventDateParameter, operatorParameter, shiftParameter, tZOffsetParameter, locationIDParameter, workDateParameter, userIDParameter, statusIDParameter, parkZoneIDParameter, bayLocationParameter, commentParameter, driverParameter, dQCReprocessCountParameter);
        }
    
        /// <summary>
        /// Reads unprocessed wholesale rows. Unlike the EDI-partner selects, its only filter
        /// argument is the retry cap, with no partner ID.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spCasperWholesaleStageSelectUnprocessedRecords_Result> import_spCasperWholesaleStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            System.Data.Objects.ObjectParameter maxRetryCountParameter;


            if (maxRetryCount.HasValue)
            {
                // maxRetryCount = 5 is sent as 5. A null is sent as an int-typed null, and the
                // routine decides what that means.
                maxRetryCountParameter = new System.Data.Objects.ObjectParameter("MaxRetryCount", maxRetryCount);
            }
            else
            {
                maxRetryCountParameter = new System.Data.Objects.ObjectParameter("MaxRetryCount", typeof(int));
            }

            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spCasperWholesaleStageSelectUnprocessedRecords_Result>("import_spCasperWholesaleStageSelectUnprocessedRecords", maxRetryCountParameter);
        }
    
        /// <summary>
        /// Stages one securement record with sixteen fields and returns a nullable int, not the
        /// decimal the wholesale insert returns. Several parameter names are shared with the
        /// wholesale insert, but the event type is sent as EventTypeID, and comments are sent as
        /// EDIComments rather than Comment.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> import_spCasperSecurementStageInsert(Nullable<int> casperSourceID, string vIN, Nullable<int> securementAreaID, Nullable<int> securementSubAreaID, string tireSide, Nullable<int> securementDescriptionID, Nullable<int> locationID, Nullable<System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> eventSourceID, string eDIComments, Nullable<int> dQCReprocessCount)
        {
            System.Data.Objects.ObjectParameter casperSourceIDParameter;


            if (casperSourceID.HasValue)
            {
                casperSourceIDParameter = new System.Data.Objects.ObjectParameter("CasperSourceID", casperSourceID);
            }
            else
            {
                casperSourceIDParameter = new System.Data.Objects.ObjectParameter("CasperSourceID", typeof(int));
            }


            System.Data.Objects.ObjectParameter vINParameter;


            if (vIN != null)
            {
                vINParameter = new System.Data.Objects.ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new System.Data.Objects.ObjectParameter("VIN", typeof(string));
            }


            System.Data.Objects.ObjectParameter securementAreaIDParameter;


            if (securementAreaID.HasValue)
            {
                securementAreaIDParameter = new System.Data.Objects.ObjectParameter("SecurementAreaID", securementAreaID);
            }
            else
            {
                securementAreaIDParameter = new System.Data.Objects.ObjectParameter("SecurementAreaID", typeof(int));
            }


            System.Data.Objects.ObjectParameter securementSubAreaIDParameter;


            if (securementSubAreaID.HasValue)
            {
                securementSubAreaIDParameter = new System.Data.Objects.ObjectParameter("SecurementSubAreaID", securementSubAreaID);
            }
            else
            {
                securementSubAreaIDParameter = new System.Data.Objects.ObjectParameter("SecurementSubAreaID", typeof(int));
            }


            System.Data.Objects.ObjectParameter tireSideParameter;


            // TireSide is a free string with no allowed-value check here. Any non-null text,
            // including "", is forwarded.
            if (tireSide != null)
            {
                tireSideParameter = new System.Data.Objects.ObjectParameter("TireSide", tireSide);
            }
            else
            {
                tireSideParameter = new System.Data.Objects.ObjectParameter("TireSide", typeof(string));
            }


            System.Data.Objects.ObjectParameter securementDescriptionIDParameter;


            if (securementDescriptionID.HasValue)
            {
                securementDescriptionIDParameter = new System.Data.Objects.ObjectParameter("SecurementDescriptionID", securementDescriptionID);
            }
            else
            {
                securementDescriptionIDParameter = new System.Data.Objects.ObjectParameter("SecurementDescriptionID", typeof(int));
            }


            System.Data.Objects.ObjectParameter locationIDParameter;


            if (locationID.HasValue)
            {
                locationIDParameter = new System.Data.Objects.ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new System.Data.Objects.ObjectParameter("LocationID", typeof(int));
            }


            System.Data.Objects.ObjectParameter workDateParameter;


            if (workDate.HasValue)
            {
                workDateParameter = new System.Data.Objects.ObjectParameter("WorkDate", workDate);
            }
            else
            {
                workDateParameter = new System.Data.Objects.ObjectParameter("WorkDate", typeof(System.DateTime));
            }


            System.Data.Objects.ObjectParameter shiftParameter;


            if (shift.HasValue)
            {
                shiftParameter = new System.Data.Objects.ObjectParameter("Shift", shift);
            }
            else
            {
                shiftParameter = new System.Data.Objects.ObjectParameter("Shift", typeof(int));
            }


            System.Data.Objects.ObjectParameter operatorParameter;


            // This uses the same @operator escape as the wholesale insert. The parameter order
            // differs, with Shift before Operator, which does not matter as long as each parameter
            // keeps its name.
            if (@operator != null)
            {
                operatorParameter = new System.Data.Objects.ObjectParameter("Operator", @operator);
            }
            else
            {
                operatorParameter = new System.Data.Objects.ObjectParameter("Operator", typeof(string));
            }


            System.Data.Objects.ObjectParameter eventDateParameter;


            if (eventDate.HasValue)
            {
                eventDateParameter = new System.Data.Objects.ObjectParameter("EventDate", eventDate);
            }
            else
            {
                eventDateParameter = new System.Data.Objects.ObjectParameter("EventDate", typeof(System.DateTime));
            }


            System.Data.Objects.ObjectParameter tZOffsetParameter;


            // This is the same decimal time-zone offset as the wholesale insert, sent as a
            // decimal-typed null when missing.
            if (tZOffset.HasValue)
            {
                tZOffsetParameter = new System.Data.Objects.ObjectParameter("TZOffset", tZOffset);
            }
            else
            {
                tZOffsetParameter = new System.Data.Objects.ObjectParameter("TZOffset", typeof(decimal));
            }


            System.Data.Objects.ObjectParameter eventTypeIDParameter;


            if (eventTypeID.HasValue)
            {
                eventTypeIDParameter = new System.Data.Objects.ObjectParameter("EventTypeID", eventTypeID);
            }
            else
            {
                eventTypeIDParameter = new System.Data.Objects.ObjectParameter("EventTypeID", typeof(int));
            }


            System.Data.Objects.ObjectParameter eventSourceIDParameter;


            if (eventSourceID.HasValue)
            {
                eventSourceIDParameter = new System.Data.Objects.ObjectParameter("EventSourceID", eventSourceID);
            }
            else
            {
                eventSourceIDParameter = new System.Data.Objects.ObjectParameter("EventSourceID", typeof(int));
            }


            System.Data.Objects.ObjectParameter eDICommentsParameter;


            if (eDIComments != null)
            {
                eDICommentsParameter = new System.Data.Objects.ObjectParameter("EDIComments", eDIComments);
            }
            else
            {
                eDICommentsParameter = new System.Data.Objects.ObjectParameter("EDIComments", typeof(string));
            }


            System.Data.Objects.ObjectParameter dQCReprocessCountParameter;


            if (dQCReprocessCount.HasValue)
            {
                dQCReprocessCountParameter = new System.Data.Objects.ObjectParameter("DQCReprocessCount", dQCReprocessCount);
            }
            else
            {
                dQCReprocessCountParameter = new System.Data.Objects.ObjectParameter("DQCReprocessCount", typeof(int));
            }

            // Sixteen parameters are passed to the securement import. The return type
            // Nullable<int> must agree with the routine's result column.
            return base.ExecuteFunction<Nullable<int>>("import_spCasperSecurementStageInsert", casperSourceIDParameter, vINParameter, securementAreaIDParameter, securementSubAreaIDParameter, tireSideParameter, securementDescriptionIDParameter, locationIDParameter, workDateParameter, shiftParameter, operatorParameter, eventDateParameter, tZOffsetParameter, eventTypeIDParameter, eventSourceIDParameter, eDICommentsParameter, dQCReprocessCountParameter);
        }
    
        /// <summary>
        /// Reads unprocessed securement rows, filtered only by the retry cap, mirroring the
        /// wholesale select.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spCasperSecurementStageSelectUnprocessedRecords_Result> import_spCasperSecurementStageSelectUnprocessedRecords(Nullable<int> maxRetryCount)
        {
            System.Data.Objects.ObjectParameter maxRetryCountParameter;


            if (maxRetryCount.HasValue)
            {
                maxRetryCountParameter = new System.Data.Objects.ObjectParameter("MaxRetryCount", maxRetryCount);
            }
            else
            {
                maxRetryCountParameter = new System.Data.Objects.ObjectParameter("MaxRetryCount", typeof(int));
            }

            // Rows are returned with the securement-specific result type. As with every
            // ObjectResult here, they can be read only once.
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spCasperSecurementStageSelectUnprocessedRecords_Result>("import_spCasperSecurementStageSelectUnprocessedRecords", maxRetryCountParameter);
        }
    
        /// <summary>
        /// Looks up rejected vessel departure stage rows by ship name and departure date. Both
        /// filters are optional at this level: a null for either is sent as a typed null, and the
        /// routine decides whether that means no filter.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spSelrozoDeMexicoVesselDepartureStageSelectRejected_Result> import_spSelrozoDeMexicoVesselDepartureStageSelectRejected(string shipName, Nullable<System.DateTime> departureDate)
        {
            System.Data.Objects.ObjectParameter shipNameParameter;


            // The ship name is sent exactly as given, with no case folding or trimming, so
            // matching rules depend on the database.
            if (shipName != null)
            {
                shipNameParameter = new System.Data.Objects.ObjectParameter("ShipName", shipName);
            }
            else
            {
                shipNameParameter = new System.Data.Objects.ObjectParameter("ShipName", typeof(string));
            }


            System.Data.Objects.ObjectParameter departureDateParameter;


            // A departure date with a value is passed as a DateTime, including its time part.
            // Whether the routine compares whole days or exact moments is not decided here.
            if (departureDate.HasValue)
            {
                departureDateParameter = new System.Data.Objects.ObjectParameter("DepartureDate", departureDate);
            }
            else
            {
                departureDateParameter = new System.Data.Objects.ObjectParameter("DepartureDate", typeof(System.DateTime));
            }

            // The result type is specific to rejected departure rows and is distinct from the
            // search result type below.
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spSelrozoDeMexicoVesselDepartureStageSelectRejected_Result>("import_spSelrozoDeMexicoVesselDepartureStageSelectRejected", shipNameParameter, departureDateParameter);
        }
    
        /// <summary>
        /// Asks the database routine to reprocess one departure stage row identified by its ID and
        /// returns that routine's single nullable int column.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> import_spSelrozoDeMexicoVesselDepartureStageReprocess(Nullable<int> selrozoDeMexicoVesselDepartureStageID)
        {
            System.Data.Objects.ObjectParameter selrozoDeMexicoVesselDepartureStageIDParameter;


            // A row ID such as 1001 is sent as 1001. A null ID is still sent, as an int-typed
            // null, so the routine receives the parameter either way.
            if (selrozoDeMexicoVesselDepartureStageID.HasValue)
            {
                selrozoDeMexicoVesselDepartureStageIDParameter = new System.Data.Objects.ObjectParameter("SelrozoDeMexicoVesselDepartureStageID", selrozoDeMexicoVesselDepartureStageID);
            }
            else
            {
                selrozoDeMexicoVesselDepartureStageIDParameter = new System.Data.Objects.ObjectParameter("SelrozoDeMexicoVesselDepartureStageID", typeof(int));
            }

            // Only this one parameter is passed. Any change to the row's status happens inside the
            // routine, not in C#.
            return base.ExecuteFunction<Nullable<int>>("import_spSelrozoDeMexicoVesselDepartureStageReprocess", selrozoDeMexicoVesselDepartureStageIDParameter);
        }
    
        /// <summary>
        /// Searches departure stage rows by departure date alone. Unlike the rejected-row lookup,
        /// it takes no ship name.
        /// </summary>
        public System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spSelrozoDeMexicoVesselDepartureStageSearch_Result> import_spSelrozoDeMexicoVesselDepartureStageSearch(Nullable<System.DateTime> departureDate)
        {
            System.Data.Objects.ObjectParameter departureDateParameter;


            if (departureDate.HasValue)
            {
                departureDateParameter = new System.Data.Objects.ObjectParameter("DepartureDate", departureDate);
            }
            else
            {
                // A missing date is sent as a DateTime-typed null rather than defaulting to today
                // or to DateTime.MinValue.
                departureDateParameter = new System.Data.Objects.ObjectParameter("DepartureDate", typeof(System.DateTime));
            }

            // The search rows use their own result type, which keeps them apart from the
            // rejected-row results even though both come from the departure stage.
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.EDI.Entity.import_spSelrozoDeMexicoVesselDepartureStageSearch_Result>("import_spSelrozoDeMexicoVesselDepartureStageSearch", departureDateParameter);
        }
    }
}

/*
 * Exposes database stored procedures as typed methods on the entity context, so callers get
 * nullable integers or generated result rows instead of building commands by hand. Each method
 * turns its arguments into named ObjectParameter objects and hands them, with the procedure's
 * name, to the base context's ExecuteFunction, which runs the mapped function import on the
 * context's connection. A null argument is never passed as a bare null: it becomes a parameter
 * declared with its type and no value, which reaches the procedure as a database null. The
 * parameters link the calls: a header stage ID is taken by the detail insert, the detail count and
 * the batch-ID update, and an EDI batch ID is taken by that update and by the select-by-batch
 * methods. No method keeps state of its own; the only shared state is the context and its
 * connection.
 */
using System;
using System.Data.Objects;
using Melsabex.RALDERIA.EltaVik.EDI.Entity;

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
	public partial class EDIFVSCMS_Export_Entities : BaseContext
	{
		/// <summary>
		/// Runs the pre-stage date update for one pre-stage ID and returns the procedure's integer
		/// output as nullable int rows. Example: preStageID 42 sends PreStageID = 42, while
		/// preStageID null sends PreStageID as an int-typed database null, and what a null ID does
		/// is then decided by the procedure.
		/// </summary>
		public ObjectResult<Nullable<int>> export_spVesselBookingRequest300PreStageUpdateStageDate(Nullable<int> preStageID)
		{
			// The string given to the constructor must match the function import's parameter name
			// exactly, because ExecuteFunction matches arguments by name; a misspelling only shows
			// up at run time.
			ObjectParameter preStageIDParameter;
			// Boxing a nullable int that has a value yields a plain int, and ObjectParameter takes
			// Int32 as the parameter type from that value.
			if (preStageID.HasValue)
			{
				preStageIDParameter = new ObjectParameter("PreStageID", preStageID);
			}
			else
			{
				// A null has no runtime type to infer from, so the constructor taking a Type is
				// used: the parameter is declared as int with no value, and the procedure receives
				// a database null.
				preStageIDParameter = new ObjectParameter("PreStageID", typeof(int));
			}
			// The returned ObjectResult reads its rows from an open data reader and can be
			// enumerated only once, so a caller that needs the values twice should copy them into
			// a list first.
			return base.ExecuteFunction<Nullable<int>>("export_spVesselBookingRequest300PreStageUpdateStageDate",
				preStageIDParameter);
		}

		/// <summary>
		/// Looks up segment rows for an origin and destination location pair for the
		/// booking-request procedures, returning them as generated result objects. Either ID may be
		/// null on its own and is then sent as a typed database null; which rows match is left to
		/// the procedure.
		/// </summary>
		public ObjectResult<export_spVesselBookingRequest300SegmentLookupSelectByOriginDestination_Result>
			export_spVesselBookingRequest300SegmentLookupSelectByOriginDestination(Nullable<int>
			originLocationID, Nullable<int> destinationLocationID)
		{
			ObjectParameter originLocationIDParameter;
			if (originLocationID.HasValue)
			{
				originLocationIDParameter = new ObjectParameter("OriginLocationID", originLocationID);
			}
			else
			{
				// Same typed-null rule as above; the int type keeps the null parameter's declared
				// type the same as in the valued branch.
				originLocationIDParameter = new ObjectParameter("OriginLocationID", typeof(int));
			}

			// Each argument is converted independently, so origin 5 with destination null sends
			// OriginLocationID = 5 and DestinationLocationID as a database null.
			ObjectParameter destinationLocationIDParameter;
			if (destinationLocationID.HasValue)
			{
				destinationLocationIDParameter = new ObjectParameter("DestinationLocationID",
					destinationLocationID);
			}
			else
			{
				destinationLocationIDParameter = new ObjectParameter("DestinationLocationID",
					typeof(int));
			}
			// The generic result type must match the complex type the function import is mapped
			// to, or materializing the rows fails when the result is enumerated.
			return
				base.ExecuteFunction<export_spVesselBookingRequest300SegmentLookupSelectByOriginDestination_Result>("export_spVesselBookingRequest300SegmentLookupSelectByOriginDestination",
				originLocationIDParameter, destinationLocationIDParameter);
		}

		/// <summary>
		/// Passes one location ID and reads back nullable ints; a procedure that selects no rows
		/// gives an empty result, while a selected database null comes back as a null entry, so
		/// callers must handle both cases.
		/// </summary>
		public ObjectResult<Nullable<int>>
			export_spVesselBookingRequest300TransitTimeLookupSelectByLocationID(Nullable<int> locationID)
		{
			ObjectParameter locationIDParameter;
			if (locationID.HasValue)
			{
				locationIDParameter = new ObjectParameter("LocationID", locationID);
			}
			else
			{
				locationIDParameter = new ObjectParameter("LocationID", typeof(int));
			}
			return
				base.ExecuteFunction<Nullable<int>>("export_spVesselBookingRequest300TransitTimeLookupSelectByLocationID",
				locationIDParameter);
		}

		/// <summary>
		/// Asks for the detail stage count of one header stage ID; the value arrives as a row of
		/// the result rather than as a plain int return, so the caller has to enumerate the result
		/// to read it.
		/// </summary>
		public ObjectResult<Nullable<int>>
			export_spVesselShippingInstructions304DetailStageCountSelectByHeaderID(Nullable<int>
			headerStageID)
		{
			ObjectParameter headerStageIDParameter;
			if (headerStageID.HasValue)
			{
				headerStageIDParameter = new ObjectParameter("HeaderStageID", headerStageID);
			}
			else
			{
				headerStageIDParameter = new ObjectParameter("HeaderStageID", typeof(int));
			}
			return
				base.ExecuteFunction<Nullable<int>>("export_spVesselShippingInstructions304DetailStageCountSelectByHeaderID",
				headerStageIDParameter);
		}

		/// <summary>
		/// Inserts one detail stage row under a header stage ID with weight, volume, their
		/// measurement types, description, VIN and model code. Every argument may be null
		/// independently: weight 1500 with weightMeasurementType null sends Weight = 1500 and
		/// WeightMeasurementType as a string-typed database null.
		/// </summary>
		public ObjectResult<Nullable<int>>
			export_spVesselShippingInstructions304DetailStageInsert(Nullable<int>
			vesselShippingInstructions304HeaderStageID, Nullable<int> weight, string weightMeasurementType, Nullable<decimal> volume, string volumeMeasurementType, string description, string vIN, string modelCode)
		{
			ObjectParameter vesselShippingInstructions304HeaderStageIDParameter;
			if (vesselShippingInstructions304HeaderStageID.HasValue)
			{
				vesselShippingInstructions304HeaderStageIDParameter =
					new ObjectParameter("VesselShippingInstructions304HeaderStageID",
					vesselShippingInstructions304HeaderStageID);
			}
			else
			{
				vesselShippingInstructions304HeaderStageIDParameter =
					new ObjectParameter("VesselShippingInstructions304HeaderStageID",
					typeof(int));
			}

			// Weight is a nullable int, so a fractional weight has to be converted by the caller
			// before this call; only volume below takes a decimal.
			ObjectParameter weightParameter;
			if (weight.HasValue)
			{
				weightParameter = new ObjectParameter("Weight", weight);
			}
			else
			{
				weightParameter = new ObjectParameter("Weight", typeof(int));
			}

			ObjectParameter weightMeasurementTypeParameter;
			// String arguments are tested only for null: an empty string is sent as an empty
			// string value, not as a database null, so a caller that means missing must pass null.
			if (weightMeasurementType != null)
			{
				weightMeasurementTypeParameter = new ObjectParameter("WeightMeasurementType",
					weightMeasurementType);
			}
			else
			{
				weightMeasurementTypeParameter = new ObjectParameter("WeightMeasurementType",
					typeof(string));
			}

			// A decimal volume such as 12.75 passes through unchanged, unlike the integer weight
			// above.
			ObjectParameter volumeParameter;
			if (volume.HasValue)
			{
				volumeParameter = new ObjectParameter("Volume", volume);
			}
			else
			{
				// The null volume is declared as decimal so its database type agrees with the
				// valued branch.
				volumeParameter = new ObjectParameter("Volume", typeof(decimal));
			}

			ObjectParameter volumeMeasurementTypeParameter;
			if (volumeMeasurementType != null)
			{
				volumeMeasurementTypeParameter = new ObjectParameter("VolumeMeasurementType",
					volumeMeasurementType);
			}
			else
			{
				volumeMeasurementTypeParameter = new ObjectParameter("VolumeMeasurementType",
					typeof(string));
			}

			ObjectParameter descriptionParameter;
			if (description != null)
			{
				descriptionParameter = new ObjectParameter("Description", description);
			}
			else
			{
				descriptionParameter = new ObjectParameter("Description", typeof(string));
			}

			ObjectParameter vINParameter;
			if (vIN != null)
			{
				vINParameter = new ObjectParameter("VIN", vIN);
			}
			else
			{
				vINParameter = new ObjectParameter("VIN", typeof(string));
			}

			ObjectParameter modelCodeParameter;
			if (modelCode != null)
			{
				modelCodeParameter = new ObjectParameter("ModelCode", modelCode);
			}
			else
			{
				modelCodeParameter = new ObjectParameter("ModelCode", typeof(string));
			}
			// All eight parameters go to the procedure in one call; nothing here reads the
			// returned rows, so a caller wanting the procedure's integer output must enumerate the
			// result.
			return
				base.ExecuteFunction<Nullable<int>>("export_spVesselShippingInstructions304DetailStageInsert",
				vesselShippingInstructions304HeaderStageIDParameter, weightParameter,
				weightMeasurementTypeParameter, volumeParameter, volumeMeasurementTypeParameter,
				descriptionParameter, vINParameter, modelCodeParameter);
		}

		/// <summary>
		/// Reads detail stage rows for one header as generated result objects; this procedure's
		/// parameter is named HeaderID, not HeaderStageID as in the count method, and each method
		/// must use its own procedure's name.
		/// </summary>
		public ObjectResult<export_spVesselShippingInstructions304DetailStageSelectByHeaderID_Result>
			export_spVesselShippingInstructions304DetailStageSelectByHeaderID(Nullable<int> headerID)
		{
			ObjectParameter headerIDParameter;
			if (headerID.HasValue)
			{
				headerIDParameter = new ObjectParameter("HeaderID", headerID);
			}
			else
			{
				headerIDParameter = new ObjectParameter("HeaderID", typeof(int));
			}
			return
				base.ExecuteFunction<export_spVesselShippingInstructions304DetailStageSelectByHeaderID_Result>("export_spVesselShippingInstructions304DetailStageSelectByHeaderID",
				headerIDParameter);
		}

		/// <summary>
		/// Lists unbatched header stage IDs for one EDI partner, one nullable int row each; with a
		/// null partner the procedure receives a database null and decides which rows, if any,
		/// match.
		/// </summary>
		public ObjectResult<Nullable<int>>
			export_spVesselShippingInstructions304HeaderStageIDSelectUnbatched(Nullable<int> eDIPartnerID)
		{
			ObjectParameter eDIPartnerIDParameter;
			if (eDIPartnerID.HasValue)
			{
				eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", eDIPartnerID);
			}
			else
			{
				eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", typeof(int));
			}
			return
				base.ExecuteFunction<Nullable<int>>("export_spVesselShippingInstructions304HeaderStageIDSelectUnbatched",
				eDIPartnerIDParameter);
		}

		/// <summary>
		/// Stages one header row from booking, carrier and vessel voyage values plus voyage, port,
		/// carrier and partner IDs. Strings and nullable ints are handled separately, so vesselCode
		/// null with vesselVoyageID 7 sends VesselCode as a string-typed database null and
		/// VesselVoyageID = 7.
		/// </summary>
		public ObjectResult<Nullable<int>>
			export_spVesselShippingInstructions304HeaderStageInsert(string bookingNumber, string
			sCAC, string vesselCode, string vessel, string voyage, Nullable<int>
			vesselVoyageID, Nullable<int> originPortLocationID, Nullable<int>
			destinationPortLocationID, Nullable<int> carrierID, Nullable<int> eDIPartnerID)
		{
			ObjectParameter bookingNumberParameter;
			// As with the other strings, an empty booking number is sent as an empty string and
			// only null becomes a database null.
			if (bookingNumber != null)
			{
				bookingNumberParameter = new ObjectParameter("BookingNumber", bookingNumber);
			}
			else
			{
				bookingNumberParameter = new ObjectParameter("BookingNumber", typeof(string));
			}

			ObjectParameter sCACParameter;
			if (sCAC != null)
			{
				sCACParameter = new ObjectParameter("SCAC", sCAC);
			}
			else
			{
				sCACParameter = new ObjectParameter("SCAC", typeof(string));
			}

			ObjectParameter vesselCodeParameter;
			if (vesselCode != null)
			{
				vesselCodeParameter = new ObjectParameter("VesselCode", vesselCode);
			}
			else
			{
				vesselCodeParameter = new ObjectParameter("VesselCode", typeof(string));
			}

			ObjectParameter vesselParameter;
			if (vessel != null)
			{
				vesselParameter = new ObjectParameter("Vessel", vessel);
			}
			else
			{
				vesselParameter = new ObjectParameter("Vessel", typeof(string));
			}

			ObjectParameter voyageParameter;
			if (voyage != null)
			{
				voyageParameter = new ObjectParameter("Voyage", voyage);
			}
			else
			{
				voyageParameter = new ObjectParameter("Voyage", typeof(string));
			}

			// The voyage ID is an int while vessel and voyage above are strings, so both forms can
			// be sent together or either one left null.
			ObjectParameter vesselVoyageIDParameter;
			if (vesselVoyageID.HasValue)
			{
				vesselVoyageIDParameter = new ObjectParameter("VesselVoyageID", vesselVoyageID);
			}
			else
			{
				vesselVoyageIDParameter = new ObjectParameter("VesselVoyageID", typeof(int));
			}

			ObjectParameter originPortLocationIDParameter;
			if (originPortLocationID.HasValue)
			{
				originPortLocationIDParameter = new ObjectParameter("OriginPortLocationID",
					originPortLocationID);
			}
			else
			{
				originPortLocationIDParameter = new ObjectParameter("OriginPortLocationID",
					typeof(int));
			}

			ObjectParameter destinationPortLocationIDParameter;
			if (destinationPortLocationID.HasValue)
			{
				destinationPortLocationIDParameter =
					new ObjectParameter("DestinationPortLocationID",
					destinationPortLocationID);
			}
			else
			{
				destinationPortLocationIDParameter = new ObjectParameter("DestinationPortLocationID",
					typeof(int));
			}

			// Carrier ID and SCAC are separate arguments; this method sends whatever combination
			// it is given and does not check that they agree.
			ObjectParameter carrierIDParameter;
			if (carrierID.HasValue)
			{
				carrierIDParameter = new ObjectParameter("CarrierID", carrierID);
			}
			else
			{
				carrierIDParameter = new ObjectParameter("CarrierID", typeof(int));
			}

			ObjectParameter eDIPartnerIDParameter;
			if (eDIPartnerID.HasValue)
			{
				eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", eDIPartnerID);
			}
			else
			{
				eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", typeof(int));
			}
			// Ten parameters are sent in one call; the nullable int rows returned are the
			// procedure's output and are only read if the caller enumerates them.
			return
				base.ExecuteFunction<Nullable<int>>("export_spVesselShippingInstructions304HeaderStageInsert",
				bookingNumberParameter, sCACParameter, vesselCodeParameter, vesselParameter,
				voyageParameter, vesselVoyageIDParameter, originPortLocationIDParameter,
				destinationPortLocationIDParameter, carrierIDParameter, eDIPartnerIDParameter);
		}

		/// <summary>
		/// Selects the staged header rows for one EDI batch ID as generated result objects; a null
		/// batch ID is sent as an int-typed database null.
		/// </summary>
		public ObjectResult<export_spVesselShippingInstructions304HeaderStageSelectByEDIBatchID_Result>
			export_spVesselShippingInstructions304HeaderStageSelectByEDIBatchID(Nullable<int>
			eDIBatchID)
		{
			ObjectParameter eDIBatchIDParameter;
			if (eDIBatchID.HasValue)
			{
				eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
			}
			else
			{
				eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
			}
			return
				base.ExecuteFunction<export_spVesselShippingInstructions304HeaderStageSelectByEDIBatchID_Result>("export_spVesselShippingInstructions304HeaderStageSelectByEDIBatchID",
				eDIBatchIDParameter);
		}

		/// <summary>
		/// Passes one header stage ID and one EDI batch ID to the update procedure; a null batch ID
		/// is sent as a database null, so whether that clears the header's batch value is decided
		/// by the procedure.
		/// </summary>
		public ObjectResult<Nullable<int>>
			export_spVesselShippingInstructions304HeaderStageUpdateEDIBatchID(Nullable<int>
			vesselShippingInstructions304HeaderStageID, Nullable<int> eDIBatchID)
		{
			ObjectParameter vesselShippingInstructions304HeaderStageIDParameter;
			if (vesselShippingInstructions304HeaderStageID.HasValue)
			{
				vesselShippingInstructions304HeaderStageIDParameter =
					new ObjectParameter("VesselShippingInstructions304HeaderStageID",
					vesselShippingInstructions304HeaderStageID);
			}
			else
			{
				vesselShippingInstructions304HeaderStageIDParameter =
					new ObjectParameter("VesselShippingInstructions304HeaderStageID",
					typeof(int));
			}

			ObjectParameter eDIBatchIDParameter;
			if (eDIBatchID.HasValue)
			{
				eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
			}
			else
			{
				eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
			}
			return
				base.ExecuteFunction<Nullable<int>>("export_spVesselShippingInstructions304HeaderStageUpdateEDIBatchID",
				vesselShippingInstructions304HeaderStageIDParameter, eDIBatchIDParameter);
		}

		/// <summary>
		/// Same origin and destination lookup as the booking-request segment method, but against
		/// the shipping instructions procedure and its own result class; the two result classes are
		/// distinct types and cannot be swapped.
		/// </summary>
		public ObjectResult<export_spVesselShippingInstructions304SegmentLookupSelectByOriginDestination_Result>
			export_spVesselShippingInstructions304SegmentLookupSelectByOriginDestination(Nullable<int>
			originLocationID, Nullable<int> destinationLocationID)
		{
			ObjectParameter originLocationIDParameter;
			if (originLocationID.HasValue)
			{
				originLocationIDParameter = new ObjectParameter("OriginLocationID", originLocationID);
			}
			else
			{
				originLocationIDParameter = new ObjectParameter("OriginLocationID", typeof(int));
			}

			ObjectParameter destinationLocationIDParameter;
			if (destinationLocationID.HasValue)
			{
				destinationLocationIDParameter = new ObjectParameter("DestinationLocationID",
					destinationLocationID);
			}
			else
			{
				destinationLocationIDParameter = new ObjectParameter("DestinationLocationID",
					typeof(int));
			}
			return
				base.ExecuteFunction<export_spVesselShippingInstructions304SegmentLookupSelectByOriginDestination_Result>("export_spVesselShippingInstructions304SegmentLookupSelectByOriginDestination",
				originLocationIDParameter, destinationLocationIDParameter);
		}

		/// <summary>
		/// Stages one vehicle baying order record: vehicle and location IDs, origin and destination
		/// SPLC values with their qualifiers, yard and stowage placement fields, the prebay flag,
		/// route code, event date and production status code. All eighteen arguments are optional
		/// at this level, and each null becomes a typed database null.
		/// </summary>
		public ObjectResult<Nullable<int>> export_spFCA127VehicleBayingOrderStageInsert(Nullable<int>
			vehicleID, string vIN, Nullable<int> locationID, Nullable<int> vehicleLocationID,
			string originSPLCQualifier, string originSPLC, string destinationSPLCQualifier,
			string destinationSPLC, string yardCode, string vesselStowageLocation, string zone,
			string bayLocation, string row, string bay, Nullable<bool> prebay, string routeCode,
			Nullable<System.DateTime> eventDate, string productionStatusCode)
		{
			// Vehicle ID and VIN are separate arguments, so either may be null while the other is
			// set; this method does not check that they refer to the same vehicle.
			ObjectParameter vehicleIDParameter;
			if (vehicleID.HasValue)
			{
				vehicleIDParameter = new ObjectParameter("VehicleID", vehicleID);
			}
			else
			{
				vehicleIDParameter = new ObjectParameter("VehicleID", typeof(int));
			}

			ObjectParameter vINParameter;
			if (vIN != null)
			{
				vINParameter = new ObjectParameter("VIN", vIN);
			}
			else
			{
				vINParameter = new ObjectParameter("VIN", typeof(string));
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

			ObjectParameter vehicleLocationIDParameter;
			if (vehicleLocationID.HasValue)
			{
				vehicleLocationIDParameter = new ObjectParameter("VehicleLocationID",
					vehicleLocationID);
			}
			else
			{
				vehicleLocationIDParameter = new ObjectParameter("VehicleLocationID",
					typeof(int));
			}

			ObjectParameter originSPLCQualifierParameter;
			if (originSPLCQualifier != null)
			{
				originSPLCQualifierParameter = new ObjectParameter("OriginSPLCQualifier",
					originSPLCQualifier);
			}
			else
			{
				originSPLCQualifierParameter = new ObjectParameter("OriginSPLCQualifier",
					typeof(string));
			}

			ObjectParameter originSPLCParameter;
			if (originSPLC != null)
			{
				originSPLCParameter = new ObjectParameter("OriginSPLC", originSPLC);
			}
			else
			{
				originSPLCParameter = new ObjectParameter("OriginSPLC", typeof(string));
			}

			ObjectParameter destinationSPLCQualifierParameter;
			if (destinationSPLCQualifier != null)
			{
				destinationSPLCQualifierParameter = new
					ObjectParameter("DestinationSPLCQualifier", destinationSPLCQualifier);
			}
			else
			{
				destinationSPLCQualifierParameter = new
					ObjectParameter("DestinationSPLCQualifier", typeof(string));
			}

			ObjectParameter destinationSPLCParameter;
			if (destinationSPLC != null)
			{
				destinationSPLCParameter = new ObjectParameter("DestinationSPLC", destinationSPLC);
			}
			else
			{
				destinationSPLCParameter = new ObjectParameter("DestinationSPLC", typeof(string));
			}

			ObjectParameter yardCodeParameter;
			if (yardCode != null)
			{
				yardCodeParameter = new ObjectParameter("YardCode", yardCode);
			}
			else
			{
				yardCodeParameter = new ObjectParameter("YardCode", typeof(string));
			}

			ObjectParameter vesselStowageLocationParameter;
			if (vesselStowageLocation != null)
			{
				vesselStowageLocationParameter = new ObjectParameter("VesselStowageLocation",
					vesselStowageLocation);
			}
			else
			{
				vesselStowageLocationParameter = new ObjectParameter("VesselStowageLocation",
					typeof(string));
			}

			ObjectParameter zoneParameter;
			if (zone != null)
			{
				zoneParameter = new ObjectParameter("Zone", zone);
			}
			else
			{
				zoneParameter = new ObjectParameter("Zone", typeof(string));
			}

			ObjectParameter bayLocationParameter;
			if (bayLocation != null)
			{
				bayLocationParameter = new ObjectParameter("BayLocation", bayLocation);
			}
			else
			{
				bayLocationParameter = new ObjectParameter("BayLocation", typeof(string));
			}

			ObjectParameter rowParameter;
			if (row != null)
			{
				rowParameter = new ObjectParameter("Row", row);
			}
			else
			{
				rowParameter = new ObjectParameter("Row", typeof(string));
			}

			ObjectParameter bayParameter;
			if (bay != null)
			{
				bayParameter = new ObjectParameter("Bay", bay);
			}
			else
			{
				bayParameter = new ObjectParameter("Bay", typeof(string));
			}

			// A nullable bool has three states: true and false are sent as values, and null is
			// sent as a bool-typed database null, so false and missing stay distinct at the
			// procedure.
			ObjectParameter prebayParameter;
			if (prebay.HasValue)
			{
				prebayParameter = new ObjectParameter("Prebay", prebay);
			}
			else
			{
				prebayParameter = new ObjectParameter("Prebay", typeof(bool));
			}

			ObjectParameter routeCodeParameter;
			if (routeCode != null)
			{
				routeCodeParameter = new ObjectParameter("RouteCode", routeCode);
			}
			else
			{
				routeCodeParameter = new ObjectParameter("RouteCode", typeof(string));
			}

			// The event date is sent as the DateTime given, with no time zone conversion in this
			// method; a null date is declared as DateTime so the procedure sees a typed null.
			ObjectParameter eventDateParameter;
			if (eventDate.HasValue)
			{
				eventDateParameter = new ObjectParameter("EventDate", eventDate);
			}
			else
			{
				eventDateParameter = new ObjectParameter("EventDate", typeof(System.DateTime));
			}

			ObjectParameter productionStatusCodeParameter;
			if (productionStatusCode != null)
			{
				productionStatusCodeParameter = new ObjectParameter("ProductionStatusCode",
					productionStatusCode);
			}
			else
			{
				productionStatusCodeParameter = new ObjectParameter("ProductionStatusCode",
					typeof(string));
			}
			// One call stages one record, so staging several vehicles takes one call, and one
			// returned result, per vehicle.
			return
				base.ExecuteFunction<Nullable<int>>("export_spFCA127VehicleBayingOrderStageInsert",
				vehicleIDParameter, vINParameter, locationIDParameter, vehicleLocationIDParameter,
				originSPLCQualifierParameter, originSPLCParameter, destinationSPLCQualifierParameter,
				destinationSPLCParameter, yardCodeParameter, vesselStowageLocationParameter,
				zoneParameter, bayLocationParameter, rowParameter, bayParameter, prebayParameter,
				routeCodeParameter, eventDateParameter, productionStatusCodeParameter);
		}

		/// <summary>
		/// Stages one yard departure record, carrying a pre-stage ID and an arrival stage ID along
		/// with vehicle, dealer, event, location, carrier, load, partner and production status
		/// values. The pre-stage insert further down takes the vehicle, event and load IDs that
		/// this method also receives.
		/// </summary>
		public ObjectResult<Nullable<int>>
			export_spFCAYardDeparture3RStageInsert(Nullable<int> fCAYardDeparture3RPreStageID,
			Nullable<int> vehicleID, string vIN, string dealerCode, Nullable<int> vehicleEventID,
			Nullable<int> locationID, string sPLC, string rampCode, Nullable<System.DateTime>
			eventDate, string bayLocation, Nullable<int> carrierID, string sCAC, Nullable<int>
			loadID, string type, Nullable<int> eDIPartnerID, Nullable<int>
			fCAYardArrival2VStageID, string locationCode, string productionStatusCode)
		{
			// The pre-stage ID is optional here like every other argument; a null is sent as an
			// int-typed database null rather than being rejected.
			ObjectParameter fCAYardDeparture3RPreStageIDParameter;
			if (fCAYardDeparture3RPreStageID.HasValue)
			{
				fCAYardDeparture3RPreStageIDParameter = new
					ObjectParameter("FCAYardDeparture3RPreStageID",
					fCAYardDeparture3RPreStageID);
			}
			else
			{
				fCAYardDeparture3RPreStageIDParameter = new
					ObjectParameter("FCAYardDeparture3RPreStageID", typeof(int));
			}

			ObjectParameter vehicleIDParameter;
			if (vehicleID.HasValue)
			{
				vehicleIDParameter = new ObjectParameter("VehicleID", vehicleID);
			}
			else
			{
				vehicleIDParameter = new ObjectParameter("VehicleID", typeof(int));
			}

			ObjectParameter vINParameter;
			if (vIN != null)
			{
				vINParameter = new ObjectParameter("VIN", vIN);
			}
			else
			{
				vINParameter = new ObjectParameter("VIN", typeof(string));
			}

			ObjectParameter dealerCodeParameter;
			if (dealerCode != null)
			{
				dealerCodeParameter = new ObjectParameter("DealerCode", dealerCode);
			}
			else
			{
				dealerCodeParameter = new ObjectParameter("DealerCode", typeof(string));
			}

			ObjectParameter vehicleEventIDParameter;
			if (vehicleEventID.HasValue)
			{
				vehicleEventIDParameter = new ObjectParameter("VehicleEventID", vehicleEventID);
			}
			else
			{
				vehicleEventIDParameter = new ObjectParameter("VehicleEventID", typeof(int));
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

			ObjectParameter sPLCParameter;
			if (sPLC != null)
			{
				sPLCParameter = new ObjectParameter("SPLC", sPLC);
			}
			else
			{
				sPLCParameter = new ObjectParameter("SPLC", typeof(string));
			}

			ObjectParameter rampCodeParameter;
			if (rampCode != null)
			{
				rampCodeParameter = new ObjectParameter("RampCode", rampCode);
			}
			else
			{
				rampCodeParameter = new ObjectParameter("RampCode", typeof(string));
			}

			ObjectParameter eventDateParameter;
			if (eventDate.HasValue)
			{
				eventDateParameter = new ObjectParameter("EventDate", eventDate);
			}
			else
			{
				eventDateParameter = new ObjectParameter("EventDate", typeof(System.DateTime));
			}

			ObjectParameter bayLocationParameter;
			if (bayLocation != null)
			{
				bayLocationParameter = new ObjectParameter("BayLocation", bayLocation);
			}
			else
			{
				bayLocationParameter = new ObjectParameter("BayLocation", typeof(string));
			}

			ObjectParameter carrierIDParameter;
			if (carrierID.HasValue)
			{
				carrierIDParameter = new ObjectParameter("CarrierID", carrierID);
			}
			else
			{
				carrierIDParameter = new ObjectParameter("CarrierID", typeof(int));
			}

			ObjectParameter sCACParameter;
			if (sCAC != null)
			{
				sCACParameter = new ObjectParameter("SCAC", sCAC);
			}
			else
			{
				sCACParameter = new ObjectParameter("SCAC", typeof(string));
			}

			ObjectParameter loadIDParameter;
			if (loadID.HasValue)
			{
				loadIDParameter = new ObjectParameter("LoadID", loadID);
			}
			else
			{
				loadIDParameter = new ObjectParameter("LoadID", typeof(int));
			}

			// The argument named type is sent as the Type parameter like any other string, with
			// the same null-only check.
			ObjectParameter typeParameter;
			if (type != null)
			{
				typeParameter = new ObjectParameter("Type", type);
			}
			else
			{
				typeParameter = new ObjectParameter("Type", typeof(string));
			}

			ObjectParameter eDIPartnerIDParameter;
			if (eDIPartnerID.HasValue)
			{
				eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", eDIPartnerID);
			}
			else
			{
				eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", typeof(int));
			}

			// The arrival stage ID is an int key passed as given; this method does not look it up
			// or check that it exists.
			ObjectParameter fCAYardArrival2VStageIDParameter;
			if (fCAYardArrival2VStageID.HasValue)
			{
				fCAYardArrival2VStageIDParameter = new
					ObjectParameter("FCAYardArrival2VStageID", fCAYardArrival2VStageID);
			}
			else
			{
				fCAYardArrival2VStageIDParameter = new
					ObjectParameter("FCAYardArrival2VStageID", typeof(int));
			}

			ObjectParameter locationCodeParameter;
			if (locationCode != null)
			{
				locationCodeParameter = new ObjectParameter("LocationCode", locationCode);
			}
			else
			{
				locationCodeParameter = new ObjectParameter("LocationCode", typeof(string));
			}

			ObjectParameter productionStatusCodeParameter;
			if (productionStatusCode != null)
			{
				productionStatusCodeParameter = new ObjectParameter("ProductionStatusCode",
					productionStatusCode);
			}
			else
			{
				productionStatusCodeParameter = new ObjectParameter("ProductionStatusCode",
					typeof(string));
			}
			// Eighteen parameters are sent together; the procedure's nullable int output is
			// returned unread.
			return
				base.ExecuteFunction<Nullable<int>>("export_spFCAYardDeparture3RStageInsert",
				fCAYardDeparture3RPreStageIDParameter, vehicleIDParameter, vINParameter,
				dealerCodeParameter, vehicleEventIDParameter, locationIDParameter, sPLCParameter,
				rampCodeParameter, eventDateParameter, bayLocationParameter, carrierIDParameter,
				sCACParameter, loadIDParameter, typeParameter, eDIPartnerIDParameter,
				fCAYardArrival2VStageIDParameter, locationCodeParameter,
				productionStatusCodeParameter);
		}

		/// <summary>
		/// Returns the unbatched count for one EDI partner as generated result rows rather than
		/// plain ints, so the count is read from the result type's members after enumerating.
		/// </summary>
		public ObjectResult<export_spMercedes306VehicleETAStageSelectUnbatchedCount_Result>
			export_spMercedes306VehicleETAStageSelectUnbatchedCount(Nullable<int> eDIPartnerID)
		{
			// A null partner ID is sent as an int-typed database null, as in the other partner
			// lookups.
			ObjectParameter eDIPartnerIDParameter;
			if (eDIPartnerID.HasValue)
			{
				eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", eDIPartnerID);
			}
			else
			{
				eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", typeof(int));
			}
			return
				base.ExecuteFunction<export_spMercedes306VehicleETAStageSelectUnbatchedCount_Result>("export_spMercedes306VehicleETAStageSelectUnbatchedCount",
				eDIPartnerIDParameter);
		}

		/// <summary>
		/// Creates a pre-stage record from a vehicle ID, a vehicle event ID and a load ID, each
		/// optional; the returned nullable int rows are the procedure's output.
		/// </summary>
		public ObjectResult<Nullable<int>>
			export_spFCAYardDeparture3RPreStageInsert(Nullable<int> vehicleID, Nullable<int>
			vehicleEventID, Nullable<int> loadID)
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

			ObjectParameter vehicleEventIDParameter;
			if (vehicleEventID.HasValue)
			{
				vehicleEventIDParameter = new ObjectParameter("VehicleEventID", vehicleEventID);
			}
			else
			{
				vehicleEventIDParameter = new ObjectParameter("VehicleEventID", typeof(int));
			}

			ObjectParameter loadIDParameter;
			if (loadID.HasValue)
			{
				loadIDParameter = new ObjectParameter("LoadID", loadID);
			}
			else
			{
				loadIDParameter = new ObjectParameter("LoadID", typeof(int));
			}
			return
				base.ExecuteFunction<Nullable<int>>("export_spFCAYardDeparture3RPreStageInsert",
				vehicleIDParameter, vehicleEventIDParameter, loadIDParameter);
		}

		/// <summary>
		/// Selects staged yard arrival rows grouped under one EDI batch ID, returned as generated
		/// result objects that can be enumerated once.
		/// </summary>
		public ObjectResult<export_spFCAGroupYardArrivalStageSelectByBatchID_Result>
			export_spFCAGroupYardArrivalStageSelectByBatchID(Nullable<int> eDIBatchID)
		{
			ObjectParameter eDIBatchIDParameter;
			if (eDIBatchID.HasValue)
			{
				eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
			}
			else
			{
				eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
			}
			return
				base.ExecuteFunction<export_spFCAGroupYardArrivalStageSelectByBatchID_Result>("export_spFCAGroupYardArrivalStageSelectByBatchID",
				eDIBatchIDParameter);
		}

		/// <summary>
		/// Selects arrival stage rows for one EDI batch ID; its result type differs from the group
		/// select above even though both take the same batch ID.
		/// </summary>
		public ObjectResult<export_spFCAYardArrival2VStageSelectByEDIBatchID_Result>
			export_spFCAYardArrival2VStageSelectByEDIBatchID(Nullable<int> eDIBatchID)
		{
			ObjectParameter eDIBatchIDParameter;
			if (eDIBatchID.HasValue)
			{
				eDIBatchIDParameter = new ObjectParameter("EDIBatchID", eDIBatchID);
			}
			else
			{
				eDIBatchIDParameter = new ObjectParameter("EDIBatchID", typeof(int));
			}
			return
				base.ExecuteFunction<export_spFCAYardArrival2VStageSelectByEDIBatchID_Result>("export_spFCAYardArrival2VStageSelectByEDIBatchID",
				eDIBatchIDParameter);
		}

		/// <summary>
		/// Deletes staged shipper rows for one load ID; a null load ID is sent as a database null,
		/// and what that removes is decided by the procedure.
		/// </summary>
		public ObjectResult<Nullable<int>> export_spTalvedexShipperStageDelete(Nullable<int> loadID)
		{
			ObjectParameter loadIDParameter;
			if (loadID.HasValue)
			{
				loadIDParameter = new ObjectParameter("LoadID", loadID);
			}
			else
			{
				loadIDParameter = new ObjectParameter("LoadID", typeof(int));
			}
			// The returned ObjectResult holds a data reader on the context's connection, so a
			// caller that ignores the result should still dispose it before running the next
			// command.
			return base.ExecuteFunction<Nullable<int>>("export_spTalvedexShipperStageDelete",
				loadIDParameter);
		}
	}
}

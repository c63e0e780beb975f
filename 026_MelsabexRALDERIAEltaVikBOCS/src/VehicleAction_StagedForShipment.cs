/*
 * Stages a vehicle for shipment. The constructor fixes the event and status. ValidateAction checks
 * carrier or destination, location, load zone, event source and destination rules. ExecuteAction
 * saves the vehicle, records a move, updates or clears the carrier allocation and inserts the next
 * destination row. currentVehicle is loaded by VehicleID inside ValidateAction, so ExecuteAction
 * depends on validation having run on this instance.
 */
using System;
using Melsabex.RALDERIA.DA;

using VehicleLocationDA = Melsabex.RALDERIA.DA.CS.VehicleLocation;
using Melsabex.Common;
using Melsabex.Library;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
	public class VehicleAction_StagedForShipment : VehicleAction
	{
		public int? CarrierID { get; set; }
		public int? DestinationLocationID { get; set; }
		private BO.Vehicle currentVehicle { get; set; }

		public VehicleAction_StagedForShipment(string VIN, VehicleEventLogItem eventInformation, VehicleActionLogItem logDetails, bool createVehicle, bool validateVINExists)
			: base(VIN, eventInformation, logDetails, createVehicle, validateVINExists)
		{
			EventData.EventID = EnumEvent.StagedForShipment;
			LogItemDetails.StatusID = (int)EnumStatus.STAGED_FOR_SHIPMENT;
		}

		protected override void ValidateAction()
		{
			_isOutterValidated = true;
			currentVehicle = new BO.Vehicle(EventData.VehicleID);
			// At least one of the two must be set; either one alone passes, for example CarrierID
			// 5 with no destination.
			if (!CarrierID.HasValue && !DestinationLocationID.HasValue) //both cannot be null
			{
				throw new Exception("CarrierID and DestinationLocationID cannot both be null for a staged for shipment event");
			}

			int curretnLocation = Melsabex.RALDERIA.DA.VehicleLocation.GetCurrentLocationID(this.EventData.VehicleID);
			if (curretnLocation != EventData.LocationID)
			{
				throw new ValidationException("Staged For Shipment failed. Vehicle is currently not in the yard.");
			}

			int locationID = VehicleLocationDA.VehicleLocationSelectByWholeVINEventDate(currentVehicle.Properties.VIN, EventData.EventDate);
			// A lookup result of 0 or less skips this check, so a vehicle with no location found
			// for that event date is not rejected here.
			if (locationID > 0 && curretnLocation != locationID)
			{
				throw new ValidationException("Vehicle was not at the location on the given event date.");
			}

			int parkZoneID = Melsabex.RALDERIA.DA.ParkZone.FetchIDByLocationIDParkZone(EventData.LocationID, "L"); //Make sure we are using the load zone
			if (parkZoneID != LogItemDetails.ParkZoneID)
			{
				throw new ValidationException("Staged for Shipment must use Load zone");
			}

			// Events not sourced from the website need an event source record ID.
			if (EventData.EventSourceID != (int)EnumEventSource.WEBSITE && EventData.EventSourceRecordID <= 0)
			{
				throw new Exception("For Event Source that is not the website, the vehicle event needs the event source record ID set on EventData.EventSourceRecordID property");
			}

			// The region is taken from the vehicle's recorded current location. A destination is
			// accepted only when the lookup returns a non-zero ID for that region.
			BO.Location curLocation = new BO.Location(currentVehicle.Properties.CurrentLocationID);
			int vehicleRegionID = curLocation.Properties.RegionID;

			if (DestinationLocationID.HasValue) //if next destination is set, check the location next desitnation valid list
			{
				int locationNextDestination = curLocation.NextDestinationLocationIDGetByLocationIDRegionID(DestinationLocationID.To<int>(), vehicleRegionID);
				if (locationNextDestination == 0) //will return 0 if the destination passed in is not valid
				{
					throw new ValidationException(string.Format("Next Destination is not in the valid list for the region in which the location is located.", DestinationLocationID.ToString(), vehicleRegionID.ToString()));
				}
			}

			base.ValidateAction();
		}

		public override void ExecuteAction()
		{
			if (!_isOutterValidated)
			{
				ValidateAction();
			}
			// The vehicle is saved before any location lookup, and nothing in this method undoes
			// that save if the not-arrived check below throws.
			currentVehicle.Save(new EventLogItem(0, EventData.EventSourceID, EventData.EventSourceRecordID));
			int locationID = Melsabex.RALDERIA.DA.VehicleLocation.FetchID(EventData.VehicleID, EventData.LocationID);
			// Without a current vehicle location row, the move and carrier steps are skipped. This
			// then throws unless an outgate after the work date is found; if one is found,
			// CompletedVehicleEventID stays as it was.
			if (locationID > 0)
			{
				CompletedVehicleEventID = currentVehicle.Move(EventData.EventSourceID, EventData.EventSourceRecordID, EventData.EventDate, EventData.WorkDate, EventData.LocationID, 0,
													    LogItemDetails.ParkZoneID, LogItemDetails.BayLocation, EventData.UserID, (int)EnumStatus.STAGED_FOR_SHIPMENT, EventData.Operator, EventData.Operator,
													    EventData.Shift.ToString(), EventData.Comment, EnumEvent.StagedForShipment); //Do the move so we shift through holds
				BO.Location curLocation = new BO.Location(EventData.LocationID);
				// With prebay in use, neither branch runs and the allocation is left as it is.
				// Without prebay, a given carrier updates the allocation and a missing carrier
				// deallocates it.
				bool usePrebay = curLocation.Properties.UsePrebay;
				//We are going to use the CarrierID being passed in to update the carrier allocation
				if (CarrierID.HasValue && !usePrebay) //carrier id is now being kept track of in a new table vehicleNextDestinationLocation
				{
					currentVehicle.UpdateCarrierAllocation(CarrierID.To<int>(), EventData.UserID, EventData.EventSourceID, EventData.EventSourceRecordID, EventData.EventDate.ToString());
				}
				else
				{
					if (!CarrierID.HasValue && !usePrebay)
					{
						((Melsabex.RALDERIA.BO.Vehicle)currentVehicle).DeallocateCarrier(currentVehicle.Properties.VehicleID, EventData.UserID, EventData.EventSourceID, EventData.EventDate.ToString());
					}
				}
			}
			else
			{
				if (!Melsabex.RALDERIA.DA.VehicleLocation.VehicleOutgatedFromLocationAfterEventDate(EventData.VehicleID, EventData.LocationID, EventData.WorkDate))
				{
					throw new ValidationException("VIN has not arrived in yard");
				}
			}

			// Every path that reaches here inserts the next destination row, and either
			// DestinationLocationID or CarrierID may be null.
			int vehicleNextDestID = VehicleNextDestinationLocation.Insert(CompletedVehicleEventID.To<int>(), EventData.VehicleID, DestinationLocationID, CarrierID);
		}
	}
}

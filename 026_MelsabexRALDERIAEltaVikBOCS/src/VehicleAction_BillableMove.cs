/*
 * Move action for a VIN that must already exist. It sets the event to Move, checks that the
 * vehicle is at the event's location and has arrived there, and then records the move through the
 * vehicle's Move call instead of the base event insert.
 */
using Melsabex.RALDERIA.DA;
using Melsabex.Library;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
	public class VehicleAction_BillableMove : VehicleAction
	{
		public VehicleAction_BillableMove(string VIN, VehicleEventLogItem eventInformation, VehicleActionLogItem logDetails) : base(VIN, eventInformation, logDetails, false, true) 
		{ 
			EventData.EventID = EnumEvent.Move; 
		}

		protected override void ValidateAction()
		{
			_isOutterValidated = true;
			int curretnLocation = Melsabex.RALDERIA.DA.VehicleLocation.GetCurrentLocationID(_vin);
			if (curretnLocation != EventData.LocationID)
			{
				throw new ValidationException("Move failed. Vehicle is currently not in the yard.");
			}

			int vehicleLocationID = Melsabex.RALDERIA.DA.VehicleLocation.FetchID(EventData.VehicleID, EventData.LocationID); //Fetch the most recent VehicleLocationID
			// Fails only when no vehicle location row is found and the outgate check for this
			// location after the work date also returns false.
			if (vehicleLocationID <= 0 && !Melsabex.RALDERIA.DA.VehicleLocation.VehicleOutgatedFromLocationAfterEventDate(EventData.VehicleID, EventData.LocationID, EventData.WorkDate)) 
			{
				throw new ValidationException("VIN has not arrived in yard");
			}
			base.ValidateAction();
		}

		public override void ExecuteAction()
		{
			if (!_isOutterValidated)
			{
				ValidateAction();
			}
			CompletedVehicleEventID = vehicle.Move(EventData.EventSourceID, EventData.EventSourceRecordID, EventData.EventDate, EventData.WorkDate, EventData.LocationID, 0,
												   LogItemDetails.ParkZoneID, LogItemDetails.BayLocation, EventData.UserID, LogItemDetails.StatusID, EventData.Operator, EventData.Operator,
												   EventData.Shift.ToString(), EventData.Comment, EnumEvent.Move);
		}
	}
}

/*
 * Papering action. It checks that the vehicle's current location matches the event location. It
 * then papers the vehicle and, when a Token was given, saves the token on the vehicle, with both
 * steps in one transaction scope.
 */
using Melsabex.RALDERIA.DA;
using Melsabex.Library;
using Melsabex.Transactions;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
	public class VehicleAction_Papering : VehicleAction
	{
		public string Token { get; set; }
		
		public VehicleAction_Papering(string VIN, VehicleEventLogItem eventInformation, VehicleActionLogItem logDetails)
			: base(VIN, eventInformation, logDetails, false, true)
		{
			// Declares Token as an optional text input, so callers may leave it null and skip the
			// extra vehicle save.
			inputFields.Add(new VehicleActionInputFields()
			{
				ClassPropertyIdentifier = "Token",
				ControlName = "txtToken",
				ControlType = InputTypeOption.TEXT,
				IsRequired = false
			});
		}

		protected override void ValidateAction()
		{
			int curretnLocation = this.vehicle.Properties.CurrentLocationID;
			if (curretnLocation != EventData.LocationID)
			{
				throw new ValidationException("Cannot be Papered. VIN's current location does not match scanner location.");
			}
			base.ValidateAction();
		}

		public override void ExecuteAction()
		{
			if (!_isOutterValidated)
			{
				ValidateAction();
			}
			// The papering ID becomes the completed event ID. If the token save throws, the scope
			// is disposed without Complete being called.
			int? paperingID = 0;
			using (TxScope ts = new TxScope(System.Transactions.TransactionScopeOption.Required))
			{
				EventLogItem logItem = new EventLogItem(EventData.UserID, EventData.EventSourceID, EventData.EventSourceRecordID);
				paperingID = vehicle.Paper(EventData.EventDate, EventData.WorkDate, EventData.Shift.ToString(), EventData.LocationID, EventData.Operator, logItem);
				CompletedVehicleEventID = paperingID;
				if (Token != null)
				{
					vehicle.Properties.Token = Token;
					vehicle.Save(new EventLogItem(EventData.UserID, EventData.EventSourceID, EventData.EventSourceRecordID));
				}
				ts.Complete();
			}
		}

	}
}

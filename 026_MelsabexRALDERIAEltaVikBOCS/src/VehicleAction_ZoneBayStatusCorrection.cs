/*
 * Correction action that re-records a vehicle's zone, bay and status at its current yard and may
 * set a production status once. ValidateAction checks arrival and current location and loads the
 * vehicle into a field of its own. ExecuteAction moves the vehicle within the same location and,
 * where data authority allows, saves a production status, all inside one transaction scope.
 */
using System;
using Melsabex.RALDERIA.DA;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.Library;
using Melsabex.Transactions;
using Melsabex.RALDERIA.BO;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
	public class VehicleAction_ZoneBayStatusCorrection : VehicleAction
	{
		/// <summary>
		/// Hides the inherited vehicle property. ExecuteAction uses this field, which only
		/// ValidateAction assigns, so validation must run on this instance first.
		/// </summary>
		private BO.Vehicle vehicle;
		public string ProductionStatus { get; set; }

		public VehicleAction_ZoneBayStatusCorrection(string VIN, VehicleEventLogItem eventInformation, VehicleActionLogItem logDetails)
			 : base(VIN, eventInformation, logDetails, false, true) 
		{ 
			EventData.EventID = EnumEvent.Correction; 
		}

		protected override void ValidateAction()
		{
			_isOutterValidated = true;
			string reasonsString = "";

			int vehicleLocationID = Melsabex.RALDERIA.DA.VehicleLocation.FetchID(EventData.VehicleID, EventData.LocationID); //Fetch the most recent VehicleLocationID
			// Fails only when no current vehicle location row exists and no outgate after the work
			// date is found; the location name is fetched only for the message.
			if (vehicleLocationID <= 0 && !Melsabex.RALDERIA.DA.VehicleLocation.VehicleOutgatedFromLocationAfterEventDate(EventData.VehicleID, EventData.LocationID, EventData.WorkDate))
			{
				string locName = Melsabex.RALDERIA.DA.Location.LocationNameFetchByLocationID(EventData.LocationID);
				throw new ValidationException("VIN has not arrived in yard " + locName);
			}

			vehicle = new BO.Vehicle(EventData.VehicleID);
			if (vehicle.Properties.CurrentLocationID != EventData.LocationID)
			{
				BO.Location location = new BO.Location(EventData.LocationID);// Location Properties
				// A current location of 0 or less is reported as in transit rather than as another
				// yard.
				if (vehicle.Properties.CurrentLocationID > 0)
				{
					BO.Location vehiclelocation = new BO.Location(vehicle.Properties.CurrentLocationID); //Yard Location Properties
					reasonsString = "Correction failed.  Vehicle is currently at " + vehiclelocation.Properties.LocationName.Trim()
							   + ". This correction was done at " + location.Properties.LocationName.Trim();
				}
				else
				{
					reasonsString = "Correction failed.  Vehicle is currently in transit and not currently at a yard. This correction was done at " + location.Properties.LocationName.Trim();
				}
				throw new ValidationException(reasonsString);
			}
			base.ValidateAction();
		}

		public override void ExecuteAction()
		{
			if (!_isOutterValidated)
			{
				ValidateAction();
			}
			using (TxScope ts = new TxScope(System.Transactions.TransactionScopeOption.Required))
			{
				// Both location arguments are the event location, so the move records the new
				// zone, bay and status without changing yard.
				CompletedVehicleEventID = vehicle.Move(EventData.EventSourceID, EventData.EventSourceRecordID, EventData.EventDate, EventData.WorkDate,
													EventData.LocationID, EventData.LocationID, LogItemDetails.ParkZoneID, LogItemDetails.BayLocation, EventData.UserID, 
													LogItemDetails.StatusID, EventData.Operator, 
													string.IsNullOrEmpty(EventData.Driver) ? EventData.Operator : EventData.Driver /*Value can not be null, send the driver if passed otherwise default to operator*/, EventData.Shift.ToString(),
													EventData.Comment, EnumEvent.Correction);
				using (DataAuthority da = new DataAuthority((int)EnumEvent.Correction, EventData.EventSourceID, EventData.LocationID, 0))
				{
					// A production status is written only if this event source and location may
					// write some field, and fdProductionStatus in particular; an existing
					// production status record is left alone.
					if (da.IsAnyWritable && da.IsAuth("fdProductionStatus"))
					{
						int productionStatusVehicleID = Melsabex.RALDERIA.DA.ProductionStatus.Fetch(EventData.VehicleID);
						// Only set when none exists yet and a non-blank ProductionStatus was
						// supplied.
						if (productionStatusVehicleID == 0 && !string.IsNullOrEmpty(ProductionStatus) && ProductionStatus.Trim() != "")
						{
							int productionStatusReturn = Melsabex.RALDERIA.DA.VehicleProductionStatus.Save(EventData.VehicleID, ProductionStatus, 0, EventData.EventDate, EventData.UserID, EventData.EventSourceID, ref productionStatusVehicleID);
						}
					}
				}
				ts.Complete();
			}
		}
	}
}

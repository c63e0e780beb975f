/*
 * Wholesale action run in one transaction scope. It validates through the base checks and inserts
 * the event through the base. For a carrier whose upper-cased SCAC matches a fixed code, it also
 * builds a placeholder truck load and departs the vehicle from the event location. Any exception
 * before Complete leaves the scope uncompleted.
 */
using System;

using Melsabex.Common;
using Melsabex.RALDERIA.DA;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;
using Melsabex.Library;
using Melsabex.Transactions;


namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
	public class VehicleAction_Wholesale : VehicleAction
	{
		public VehicleAction_Wholesale(string VIN, VehicleEventLogItem eventInformation, VehicleActionLogItem logDetails, bool createVehicle, bool validateVINExists)
			: base(VIN, eventInformation, logDetails, createVehicle, validateVINExists)
		{
			EventData.EventID = EnumEvent.Wholesale;
		}

		protected override void ValidateAction()
		{
			_isOutterValidated = true;
			base.ValidateAction();
		}

		public override void ExecuteAction()
		{
			using (TxScope ts = new TxScope(System.Transactions.TransactionScopeOption.Required))
			{
				if (!_isOutterValidated)
				{
					ValidateAction();
				}

				base.ExecuteAction();
				if (LogItemDetails.CarrierID.HasValue)
				{
					BO.Carrier carrier = new BO.Carrier(LogItemDetails.CarrierID.To<int>());

					if (carrier.Properties.SCAC.ToUpper().Equals("BROW"))
					{
						string ErrorMsg = "";
						// This check runs after the base event insert but inside the same scope,
						// so a mismatch throws before ts.Complete is reached.
						if (vehicle.Properties.CurrentLocationID != EventData.LocationID)
						{
							BO.Location location = new BO.Location(EventData.LocationID);
							if (vehicle.Properties.CurrentLocationID > 0)
							{
								BO.Location vehiclelocation = new BO.Location(vehicle.Properties.CurrentLocationID);
								ErrorMsg = "Yard Departure failed. Vehicle is currently at " + vehiclelocation.Properties.LocationName
									     + ". This outgate was done at " + location.Properties.LocationName;
							}
							else
							{
								ErrorMsg = "Yard Departure failed. Vehicle is currently in transit and not currently at a yard. This outgate was done at " + location.Properties.LocationName;
							}
							throw new ValidationException(ErrorMsg);
						}
						BO.Location Yard = new BO.Location(EventData.LocationID);
						int transportationModeID = 0;
						transportationModeID = TransportationMode.SelectTransportationModeIDbyDescription("Truck");
						string unitNo = "";
						// The unit number is the VIN, an underscore and the current local time as
						// month, day, four-digit year, hours, minutes and seconds, so two scans of
						// one VIN in the same second give the same number.
						unitNo = vehicle.Properties.VIN + "_" + DateTime.Now.ToString("MMddyyyyHHmmss");

						GenericLoad load = new GenericLoad(unitNo, transportationModeID);
						// The load is marked dummy, given the wholesale carrier, and saved before
						// the vehicle is added to it.
						load.Properties.isDummy = true;
						load.Properties.CarrierID = carrier.Properties.CarrierID;
						load.Save();

						GenericLoadVehicle loadVehicle = new GenericLoadVehicle(LoadVehicleType.DefaultRail);
						loadVehicle.Properties.OriginLocationID = EventData.LocationID;
						loadVehicle.Properties.VehicleID = vehicle.Properties.VehicleID;
						loadVehicle.CurrentEventItem = new EventLogItem(0, EventData.EventSourceID, EventData.EventSourceRecordID);
						loadVehicle.Properties.Operator = EventData.Operator;
						loadVehicle.Properties.Shift = EventData.Shift;
						loadVehicle.Properties.WorkDate = EventData.WorkDate;
						// Holds are ignored for this departure. The load vehicle is saved first,
						// and then its departure is validated and performed at the event date.
						loadVehicle.Properties.IgnoreHolds = true;
						loadVehicle.Properties.EventDate = EventData.EventDate;
						load.Add(loadVehicle);
						loadVehicle.Save();
						loadVehicle.validateDeparture(EventData.EventDate, new EventLogItem(0, EventData.EventSourceID, EventData.EventSourceRecordID, "Wholesale Scan"));
						loadVehicle.Depart(EventData.EventDate, new EventLogItem(0, EventData.EventSourceID, EventData.EventSourceRecordID, "Wholesale Scan- Brown"));
					}
				}
				ts.Complete();
			}
		}
	}
}

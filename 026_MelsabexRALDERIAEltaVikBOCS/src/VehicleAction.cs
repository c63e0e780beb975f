/*
 * Base for vehicle actions. The constructor loads the vehicle by VIN, then optionally creates it
 * or rejects an unknown VIN, fills EventData.VehicleID and seeds the property paths to check.
 * ValidateAction reflects over those paths and throws when a value equals its type's default.
 * ExecuteAction validates once through the _isOutterValidated flag, inserts the vehicle event and
 * keeps the new ID in CompletedVehicleEventID. Subclasses override both methods, set the flag
 * themselves and call the base when they want its checks or its insert.
 */
using System;
using System.Collections.Generic;

using System.Data;
using System.Linq;
using System.Reflection;
using Melsabex.Common;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
	public abstract class VehicleAction
	{
		protected bool _isOutterValidated = false;
		protected List<VehicleActionInputFields> inputFields = new List<VehicleActionInputFields>();
		protected string _vin { get; set; }
		protected BO.Vehicle vehicle { get; set; }
		public VehicleEventLogItem EventData { get; set; }
		protected int? CompletedVehicleEventID { get; set; }
		public VehicleActionLogItem LogItemDetails { get; set; }
		protected List<string> RequiredFieldList { get; set; }

		public VehicleAction(string VIN, VehicleEventLogItem eventInformation, VehicleActionLogItem logDetails, bool createVehicle, bool validateVINExists)
		{
			RequiredFieldList = new List<string>();
			_vin = VIN;
			EventData = eventInformation;
			LogItemDetails = logDetails;
			vehicle = new BO.Vehicle(VIN);
			// A VehicleID of 0 or less means the VIN is unknown. With neither flag set the
			// constructor carries on, and an EventData.VehicleID left at 0 is caught by the last
			// check in ValidateAction.
			if (vehicle.Properties.VehicleID <= 0)
			{
				if (createVehicle)//if we do not know about the VIN, create the vehicle
				{
					vehicle.Properties.Active = true;
					EventLogItem item = new EventLogItem(EventData.UserID, EventData.EventSourceID, EventData.EventSourceRecordID);
					vehicle.Save(item);
				}
				else
				{
					if (validateVINExists)//if we do not know about the VIN, throw an exception because we do not
						//want to create vehicles.
					{
						throw new Exception("Vehicle does not exist in the system");
					}
				}
			}
			// A VehicleID supplied by the caller is kept; only 0 is replaced by the loaded or
			// newly saved vehicle's ID.
			if (EventData.VehicleID == 0)
			{
				EventData.VehicleID = vehicle.Properties.VehicleID;
			}
			// Each entry is a property path on this object, split on the dot in ValidateAction:
			// the first segment names a property here and the second names a property of its
			// value.
			RequiredFieldList.Add("EventData.LocationID");
			RequiredFieldList.Add("EventData.VehicleID");
			RequiredFieldList.Add("EventData.EventDate");
			RequiredFieldList.Add("EventData.WorkDate");
		}
		protected string GetRequiredFieldErrorMsg(string fieldname)
		{
			string errorMsg = " cannot be null for a vehicle action";
			return fieldname + errorMsg;
		}

		protected static object GetDefault(Type type)
		{
			if (type.IsValueType)
			{
				// Value types give their zero value, for example 0 for int; reference types and
				// nullable types give null.
				return Activator.CreateInstance(type);
			}
			return null;
		}

		protected virtual void ValidateAction()
		{
			_isOutterValidated = true;
			if (EventData.EventID == 0)
			{
				throw new Exception("Event ID must be set before performing a vehicle action");
			}

			foreach (string field in RequiredFieldList)
			{
				string[] fields = field.Split('.');
				if (fields.Length > 1)
				{
					PropertyInfo pi = this.GetType().GetProperty(fields[0]);
					var objectValue = GetDefault(pi.GetType());
					var nestedValue = GetDefault(pi.GetValue(this).GetType().GetProperty(fields[1]).PropertyType);
					if (pi.GetValue(this).GetType().GetProperty(fields[1]).GetValue(pi.GetValue(this)).IsSameAs(nestedValue))
					{
						throw new Exception(GetRequiredFieldErrorMsg(field));
					}
				}
				else
				{
					if (this.GetType().GetProperty(field).GetValue(this).IsSameAs(GetDefault(this.GetType().GetProperty(field).PropertyType)))
					{
						throw new Exception(GetRequiredFieldErrorMsg(field));
					}
				}
			}
			if (EventData.VehicleID == 0)
			{
				throw new Exception(GetRequiredFieldErrorMsg("VehicleID"));
			}
		}

		public virtual void ExecuteAction()
		{
			// Once an event ID is stored, further calls do nothing, so one instance inserts at
			// most one event.
			if (!CompletedVehicleEventID.HasValue)
			{
				if (!_isOutterValidated)
				{
					ValidateAction();
				}
				using (RALDERIAEntities context = new RALDERIAEntities())
				{
					CompletedVehicleEventID = (int?)context.spVehicleEventInsert_EF(EventData.VehicleID, EventData.EventID.To<int>(), EventData.UserID, EventData.Shift.To<byte?>(), EventData.WorkDate, EventData.Operator, EventData.Driver, EventData.EventSourceRecordID, EventData.EventDate, EventData.EventSourceID, EventData.Comment, EventData.LocationID, null, EventData.Latitude, EventData.Longitude).FirstOrDefault().Value;
				}
			}
		}
	}
}

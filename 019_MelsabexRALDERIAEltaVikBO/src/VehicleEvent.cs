using System;

using Melsabex.Library;
using Melsabex.RALDERIA.EltaVik.BusinessEntity;
using Melsabex.RALDERIA.BO;
using Melsabex.RALDERIA.DA;


namespace Melsabex.RALDERIA.EltaVik.BO
{
	/// <summary>
	/// Summary description for VehicleEvent.
	/// </summary>
	public class VehicleEvent
	{
		#region Members
		private Melsabex.RALDERIA.EltaVik.BusinessEntity.VehicleEvent m_objBE;
		#endregion

		#region Accessors
		public Melsabex.RALDERIA.EltaVik.BusinessEntity.VehicleEvent Properties
		{
			get { return this.m_objBE; }
			set { this.m_objBE = value; }
		}
		#endregion

		#region Constructors

		public VehicleEvent()
		{
			Properties = new Melsabex.RALDERIA.EltaVik.BusinessEntity.VehicleEvent();
		}

		public VehicleEvent(int intVehicleEventID) : this()
		{
			Melsabex.RALDERIA.EltaVik.DA.VehicleEvent	objVE = new Melsabex.RALDERIA.EltaVik.DA.VehicleEvent();	
			objVE.getObjectInfo(intVehicleEventID, this.Properties);
		}

		/// <summary>
		/// Loads the most recent event matching all three IDs; when none matches the properties
		/// stay at their defaults.
		/// </summary>
		public VehicleEvent(int vehicleID, int locationID, int eventID) : this()
		{
			//Constructs VehicleEvent using vehicle, location and event ID.
			//Takes the most recent vehicleEvent from the db matching these IDs.
			int vehicleEventID;

			Melsabex.RALDERIA.EltaVik.DA.VehicleEvent	objVE = new Melsabex.RALDERIA.EltaVik.DA.VehicleEvent();	
			vehicleEventID  = objVE.SelectVehicleEventIDByVehicleIDLocationIDEventID(vehicleID, locationID, eventID);	
			if (vehicleEventID > 0)
				objVE.getObjectInfo(vehicleEventID, this.Properties);
		}
		#endregion

		#region Methods
		/// <summary>
		/// Validation runs first so no row is attempted without vehicle, event and source IDs; a
		/// zero ID back from the insert throws.
		/// </summary>
		public void Insert()
		{
			ValidateInsert();
			
			Melsabex.RALDERIA.EltaVik.DA.VehicleEvent objVE = new Melsabex.RALDERIA.EltaVik.DA.VehicleEvent();
		
			Properties.VehicleEventID = objVE.Insert(this.Properties);

			if (Properties.VehicleEventID == 0)
			{
				throw new Exception("VehicleEvent insert failed.");
			}
		}

		private void ValidateInsert()
		{
			if (Properties.VehicleID == 0)
			{
				throw new ValidationException("VehicleID may not be null on VehicleEvent insert");
			}
			if (Properties.EventID == 0)
			{
				throw new ValidationException("EventID may not be null on VehicleEvent insert.");
			}
			if (Properties.EventSourceID == 0)
			{
				throw new ValidationException("EventSourceID may not be null on VehicleEvent insert.");
			}
		}

		/// <summary>
		/// Ensures date fields are resonable. In an event point of use the date may not be saved to the event. 
		/// e.g. A Property event, or a event insert where the data input form allows the user to change the date. 
		/// </summary>
		/// <param name="eventDate"></param>
		public void ValidateEventDate(DateTime eventDate)
		{
			// Allowed window is 30 days back to 5 minutes ahead of the current clock, e.g. at
			// 12:00 an event at 12:04 passes and 12:06 fails.
			int dateLimitDays = -30;
			int futureLimitMinutes = 5;
			//cannot insert an event with a date more than 30 days in the past.
			if (eventDate < System.DateTime.Now.AddDays(dateLimitDays))
			{
				throw new ValidationException("Event date can not be older than " + Math.Abs(dateLimitDays) + " days.");
			}
			//cannot insert an event with a future date more than 5 minute.
			if(eventDate > System.DateTime.Now.AddMinutes(futureLimitMinutes))
			{
				throw new ValidationException("Event date can not too far in the future.");
			}
		}
		#endregion
	}
}

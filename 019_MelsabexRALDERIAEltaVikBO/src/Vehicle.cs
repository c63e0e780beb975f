/*
 * Wraps one vehicle record on top of the shared base vehicle class. A constructor loads the entity
 * by ID or VIN, along with its current location, and later calls write changes back through a
 * data-access object created for each call. Save inserts or updates and logs a received or changed
 * event. Move, Paper and UpdateDestinationRouteCode each insert a vehicle event row first and then
 * hang location, status or route changes off it. Properties is the state every method reads, so
 * VehicleID must be filled by a load or by Save before any method that writes events, locations,
 * statuses or allocations.
 */
using System;
using System.Data;

using Melsabex.Library;
using Melsabex.RALDERIA.DA;
using Melsabex.RALDERIA.EltaVik.BusinessEntity;
using Melsabex.RALDERIA.EltaVik.DA;
using Melsabex.RALDERIA.BO;

namespace Melsabex.RALDERIA.EltaVik.BO
{
	/// <summary>
	/// Summary description for Vehicle.
	/// </summary>
	public class Vehicle : Melsabex.RALDERIA.BO.Vehicle
	{
		/// <summary>
		/// Entity holding the vehicle's columns. The parameterless constructor creates it empty,
		/// and setProperties or Save fill it.
		/// </summary>
		private Melsabex.RALDERIA.EltaVik.BusinessEntity.Vehicle			m_objProperties;
		/// <summary>
		/// Stays null until VehiclePlannedCarriers is first read.
		/// </summary>
		private VehiclePlannedCarrierCollection 					m_objVehiclePlannedCarriers;

		public Melsabex.RALDERIA.EltaVik.BusinessEntity.Vehicle Properties
		{
			get { return m_objProperties; }
			set { m_objProperties = value; }
		}

		/// <summary>
		/// The first read creates the collection and fills it from the database for
		/// Properties.VehicleID, so VehicleID must be set before that first access. Later reads
		/// return the same collection without reloading. Assigning null through the setter makes
		/// the next read load again.
		/// </summary>
		public VehiclePlannedCarrierCollection VehiclePlannedCarriers
		{
			get
			{
				if (m_objVehiclePlannedCarriers == null)
				{	
					m_objVehiclePlannedCarriers = new VehiclePlannedCarrierCollection();
					// The collection must exist before the refresh, because
					// refreshPlannedCarrierList adds straight into the field.
					refreshPlannedCarrierList();
				}
				return m_objVehiclePlannedCarriers; 
			}
			set { m_objVehiclePlannedCarriers = value; }
		}

		/// <summary>
		/// Appends every planned carrier the data layer returns for the current VehicleID. It does
		/// not clear items already in the collection.
		/// </summary>
		private void refreshPlannedCarrierList()
		{
			Melsabex.RALDERIA.EltaVik.DA.Vehicle 	objVehicle = new Melsabex.RALDERIA.EltaVik.DA.Vehicle();

			//Fill planned carrier collection
			foreach (Melsabex.RALDERIA.EltaVik.BusinessEntity.VehiclePlannedCarrier	objPCarrier in objVehicle.SelectVehiclePlannedCarriers(Properties.VehicleID))
			{
				m_objVehiclePlannedCarriers.Add(objPCarrier);
			}
		}

		/// <summary>
		/// Every other constructor chains here, so m_objProperties is set before any load runs.
		/// </summary>
		public Vehicle()
		{
			m_objProperties = new Melsabex.RALDERIA.EltaVik.BusinessEntity.Vehicle();
		}

		/// <summary>
		/// Loads by numeric ID, then stores the current location ID from a separate VehicleLocation
		/// lookup.
		/// </summary>
		public Vehicle(int intVehicleID) : this()
		{
			m_objProperties.SetVehicleID(intVehicleID);
			setProperties();

			
			//Get the records current location
			Properties.SetCurrentLocation(Melsabex.RALDERIA.DA.VehicleLocation.GetCurrentLocationID(Properties.VehicleID));
		}

		/// <summary>
		/// Loads by VIN. The location lookup afterwards uses Properties.VehicleID, so it depends on
		/// the VIN load having filled the ID.
		/// </summary>
		public Vehicle(string strVIN) : this()
		{
			m_objProperties.SetVIN(strVIN);
			setProperties();

			//Get the records current location
			Properties.SetCurrentLocation(Melsabex.RALDERIA.DA.VehicleLocation.GetCurrentLocationID(Properties.VehicleID));
		}

		/// <summary>
		/// Picks the lookup key: a nonzero VehicleID wins over the VIN. With ID 0 and an empty VIN
		/// nothing is loaded and the entity keeps its defaults.
		/// </summary>
		private void setProperties()
		{
			Melsabex.RALDERIA.EltaVik.DA.Vehicle		objVehicle = new Melsabex.RALDERIA.EltaVik.DA.Vehicle();

			if(Properties.VehicleID != 0)
			{
				objVehicle.getObjectProperties(Properties.VehicleID, m_objProperties);
			}
			else
			{
				if(Properties.VIN != "")
				{
					objVehicle.getObjectProperties(Properties.VIN, m_objProperties);
				}
			}
		}

		/// <summary>
		/// Validate that the VIN is 17 characters and that it has a valid VIN Model
		/// </summary>
		/// <returns></returns>
		public bool ValidateVIN()
		{
			// The length must be exactly 17, so a 16-character VIN throws here before the
			// inherited check runs. Failures throw ValidationException, so this method never
			// returns false.
			if (Properties.VIN.Length != 17)
			{
				throw new Melsabex.Library.ValidationException("VIN: " + Properties.VIN + " is not 17 characters and is not a valid VIN.");
			}		
			// Here the inherited ValidateVIN(string) result counts as valid at 1 or more, whereas
			// Save requires exactly 1.
			if (ValidateVIN(Properties.VIN) < 1)
			{
				throw new Melsabex.Library.ValidationException("VIN: " + Properties.VIN + " is not a valid VIN.");
			}
			return true;
		}


		public virtual void Save(EventLogItem objEventLogItem)
		{
			Melsabex.RALDERIA.EltaVik.DA.Vehicle		objVehicle = new Melsabex.RALDERIA.EltaVik.DA.Vehicle();

			// A zero VehicleID marks a vehicle not yet stored, so this branch inserts; any other
			// value updates the existing row.
			if (Properties.VehicleID == 0)
			{
				// Two checks are ran on insert to prevent a race condition between two
				// different users trying to insert the same vehicle and verifying that no
				// vehicle exists in the database
				if (ValidateVIN(Properties.VIN) == 1)
				{
					// Insert returns the new ID, which is stored back so the log call below and
					// later calls use it.
					m_objProperties.SetVehicleID(objVehicle.Insert(m_objProperties));
					// The received event is logged only when the insert produced a positive ID;
					// otherwise nothing is logged.
					if (Properties.VehicleID > 0)
					{
						LogEvent(EnumEvent.VEHICLE_RECEIVED, 
							Properties.VehicleID, 					//vehicle ID
							objEventLogItem.m_intUserID, 				//user ID
							0, 										//location ID
							"", 									//bay location
							"", 									//park zone
							"", 									//status
							"", 									//operator
							0, 										//carrierID
							objEventLogItem.m_intEventSourceID,		//source of the event
							objEventLogItem.m_intEventSourceRecordID, //source unique ID
							"");
					}
				}
				else
				{
					//Vehicle could not be inserted
					throw new Melsabex.Library.ValidationException("VIN " + Properties.VIN + " is not valid.");
				}
			}
			else
			{
				// The update path logs VEHICLE_CHANGED with event source and source record IDs of
				// 0, while the insert path takes them from objEventLogItem.
				objVehicle.Update(m_objProperties);
				LogEvent(EnumEvent.VEHICLE_CHANGED, 
					Properties.VehicleID,				//vehicle ID
					objEventLogItem.m_intUserID, 		//user ID
					0, 									//location ID
					"", 								//bay location
					"", 								//park zone
					"", 								//status
					"",									//operator
					0,									//carrierID
					0,									//source of the event
					0,									//source unique ID
					"");
			}
		}

		public void UpdateVINModel()
		{
			// Needs a saved vehicle. The data layer call returns 0 when nothing was updated, for
			// example when the model code is unknown, and that becomes a ValidationException.
			if(Properties.VehicleID == 0)
			{
				throw new Exception("Vehicle ID must be set before updating the VINModel. Please call save on the vehicleobject before calling updatevinmodel.");
			}

			Melsabex.RALDERIA.EltaVik.DA.Vehicle objVehicle = new Melsabex.RALDERIA.EltaVik.DA.Vehicle();
			if (objVehicle.UpdateVINModelByCode(m_objProperties) == 0)
			{
				throw new Melsabex.Library.ValidationException("VIN Model was not updated for Vehicle: " + m_objProperties.VIN + " Please check that Model Code exists in the system.");
			}

		}

		/// <summary>
		/// Inserts or updates like Save(EventLogItem), but with no VIN check and no event logging.
		/// </summary>
		[Obsolete("Please use the save method that accepts the event log item object")]
		public virtual void Save()
		{
			Melsabex.RALDERIA.EltaVik.DA.Vehicle		objVehicle = new Melsabex.RALDERIA.EltaVik.DA.Vehicle();

			if (Properties.VehicleID == 0)
			{
				m_objProperties.SetVehicleID(objVehicle.Insert(m_objProperties));
			}
			else
			{
				objVehicle.Update(m_objProperties);
			}
		}

		/// <summary>
		/// Updates the manufacturer route code and logs the change as a vehicle event.
		/// </summary>
		/// <returns></returns>
		public void UpdateDestinationRouteCode(string manufacturerRouteCode, int userID, int eventSourceID, int eventSourceRecordID, DateTime eventDate)
		{
			// The old code is captured before anything changes. An empty code shows as <null>, so
			// changing from empty to ABC gives the comment "Route Code changed from <null> to
			// ABC".
			string		strOldCode = this.Properties.ManufacturerRouteCode == "" ? "<null>" : this.Properties.ManufacturerRouteCode;

			// Codes longer than 10 characters are rejected before anything is written.
			if (manufacturerRouteCode.Length > 10)
			{
				throw new Melsabex.Library.ValidationException("Destination Route Code must be 10 characters or less");
			}

			Event objEvent = new Event("Route Code Change");

			VehicleEvent objVehicleEvent = new VehicleEvent();

			// VehicleEvent.Insert requires nonzero VehicleID, EventID and EventSourceID, so an
			// eventSourceID of 0 throws a ValidationException there.
			objVehicleEvent.Properties.VehicleID = this.Properties.VehicleID;
			objVehicleEvent.Properties.EventID = objEvent.Properties.ID.Value;
			objVehicleEvent.Properties.WorkDate = DateTime.Now;
			objVehicleEvent.Properties.VehicleEventCreateDate = DateTime.Now;
			objVehicleEvent.Properties.UserID = userID;
			objVehicleEvent.Properties.EventSourceID = eventSourceID;
			objVehicleEvent.Properties.EventSourceRecordID = eventSourceRecordID;
			objVehicleEvent.Properties.Comment = "Route Code changed from " + strOldCode + " to " + manufacturerRouteCode;
			// DateTime.MinValue means no event date was supplied, and it is replaced by the
			// current time.
			objVehicleEvent.Properties.EventDate = eventDate == DateTime.MinValue ? DateTime.Now : eventDate;

			// The event is written before the route code. If the later update throws, the event
			// row stays and Properties keeps the old code.
			objVehicleEvent.Insert();

			if (objVehicleEvent.Properties.VehicleEventID == 0)
			{
				throw new Exception("Vehicle Event creation failed for UpdateDestinationRouteCode");
			}

			Melsabex.RALDERIA.EltaVik.DA.Vehicle objVehicle = new Melsabex.RALDERIA.EltaVik.DA.Vehicle();
			try
			{
				objVehicle.UpdateManufacturerRouteCode(this.Properties.VehicleID, manufacturerRouteCode);

				// The in-memory code changes only after the database update returns without
				// throwing.
				this.Properties.ManufacturerRouteCode = manufacturerRouteCode;
			}
			catch (Exception err)
			{
				throw err;
			}
		}

		/// <summary>
		/// Call this method to update the allocation of the vehicles.
		/// </summary>
		/// <param name="intCarrierID">Carrier to allocate the vehicle to.</param>
		public void UpdateCarrierAllocation(int intCarrierID, int intUserID, int intEventSourceID, int intEventSourceRecordID, string strEventDate)
		{
			int intPreviousCarrierID = 0;
			// Allocation changes only when the carrier differs from the current one, so passing
			// the same carrier again makes no base call.
			intPreviousCarrierID = CarrierAllocationFetchCurrent();
			if (intCarrierID != intPreviousCarrierID)
			{
			
				base.UpdateCarrierAllocation(Properties.VehicleID, intUserID, intEventSourceID, intCarrierID, strEventDate, 1);
			}
		}

		/// <summary>
		/// Reads this vehicle's allocation rows and returns 0 when there are none; with several
		/// rows, the carrier from the last row read wins.
		/// </summary>
		public int CarrierAllocationFetchCurrent()
		{
			int retval = 0;
			using(IDataReader dr = (IDataReader)Melsabex.RALDERIA.DA.Vehicle.FetchAllocation(this.Properties.VehicleID)) 
			{
				while (dr.Read())
				{
					retval = dr.ReplaceNull<int>("fdCarrierID");
				}
			}
			return retval;
		}

		/// <summary>
		/// The data layer returns 0 when there is no in-transit load vehicle, which maps to null;
		/// otherwise a CLASSIC load vehicle is built for that ID.
		/// </summary>
		public GenericLoadVehicle GetCurrentInTransitLoadVehicle()
		{
			Melsabex.RALDERIA.EltaVik.DA.Vehicle	da = new Melsabex.RALDERIA.EltaVik.DA.Vehicle();
			int retval = da.FetchInTransitLoadVehicleID(this.Properties.VehicleID);
			if (retval != 0)
			{
				return new Melsabex.RALDERIA.EltaVik.BO.GenericLoadVehicle(retval, LoadVehicleType.CLASSIC);
			}
			else
			{
				return null;
			}
		}

		/// <summary>
		/// Records a move as one vehicle event plus a location row and, if a status was passed, a
		/// status row. All of these are keyed by the new event ID, which is returned.
		/// </summary>
		public int Move(int intEventSourceID, int intEventSourceRecordID, DateTime dtmEventDate, DateTime dtmWorkDate
			, int intLocationID, int intDestinationLocationID, int intParkZoneID, string strBayLocation, int intUserID
			, int intStatusID, string strOperator, string strDriver, string strShift, string strComments, EnumEvent enumEventID)
		{
			// Only these four event types are accepted; any other throws before any validation or
			// database work.
			if (enumEventID != EnumEvent.VEHICLE_BILLABLE_MOVE 
				&& enumEventID != EnumEvent.VEHICLE_NON_BILLABLE_MOVE 
				&& enumEventID != EnumEvent.VEHICLE_ZONE_BAY_STATUS_CORRECTION
				&& enumEventID != EnumEvent.VEHICLE_STAGED_FOR_SHIPMENT)
			{
				throw new Exception("Move method only handles Billable, non-Billable moves, Zone Bay Status Corrections, and Staged For Shipment.");
			}
			//_______________PARAMETER VALIDATION START_______________//
			if (Properties.VehicleID <= 0)
			{
				throw new Melsabex.Library.ValidationException("VIN: " + Properties.VIN + " does not exist.");
			}
			int retval = 0;
			LocationChangedEventResults lc;
			lc = new LocationChangedEventResults();
			lc.VehicleEvent = enumEventID;
			// A missing event date (MinValue) becomes now. This value drives the validation and
			// the event and location date strings.
			System.DateTime dtm = dtmEventDate == System.DateTime.MinValue ? System.DateTime.Now : dtmEventDate;
			lc.VehicleID = this.Properties.VehicleID;
			/* 
				 * find the current status for this vehicle
				 * If no status was passed in, use the latest status for the VIN
				 */
			if (intStatusID == 0)
			{
				/* query DB */
				using(System.Data.DataSet ds = Melsabex.RALDERIA.DA.VehicleStatus.GetCurrentStatus(lc.VehicleID, 
					this.Properties.VIN))
				{
					// Status 0 means use the vehicle's latest status from the first row; with no
					// rows, lc.StatusID keeps its default. The looked-up status serves only the
					// move validation, and no status row is written for it below.
					if ((ds.Tables[0].Rows.Count > 0))
					{
						lc.StatusID = Int32.Parse(ds.Tables[0].Rows[0]["fdStatusID"].ToString());
					}
				}
			}
			else if (intStatusID != 0)
			{
				lc.StatusID = intStatusID;
			}

			Melsabex.RALDERIA.BO.ParkZoneRowBay objParkZoneRowBay = new Melsabex.RALDERIA.BO.ParkZoneRowBay(intParkZoneID, strBayLocation);
			
			// Checks VIN, date, location, zone and bay, and status before any insert. Note that
			// strShift must parse as a long, or long.Parse throws in the event insert that
			// follows.
			Melsabex.RALDERIA.BO.Vehicle.ValidateVehicleForMove(this.Properties.VIN, dtm, intLocationID, 
				objParkZoneRowBay, lc.StatusID);
			//__________________PARAMETER VALIDATION END____________________//
		
			lc.VehicleEventID = (int)Melsabex.RALDERIA.DA.VehicleEvent.Insert(
				this.Properties.VehicleID
				, (int)enumEventID
				, dtmWorkDate == DateTime.MinValue ? DateTime.Now.ToString() : dtmWorkDate.ToString()
				, long.Parse(strShift)
				, intUserID
				, strOperator
				, strDriver
				, intEventSourceRecordID
				, dtmEventDate == DateTime.MinValue ? dtm.ToString() : dtmEventDate.ToString()
				, intEventSourceID
				, strComments
				, intLocationID
				, "");

			// A return of -2 means the event ID is not active; any other value of 0 or below is
			// reported as an unknown failure.
			retval = lc.VehicleEventID;
			if (retval <= 0)
			{
				if (retval == -2)
				{
					throw new Melsabex.Library.ValidationException("The vehicle event for vehicle " + this.Properties.VIN + " failed to insert because the eventID " + enumEventID + " is not an active event.");
				}
				else
				{
					throw new Melsabex.Library.ValidationException("An unknown error occured while inserting vehicle event " + enumEventID + " for vehicle " + this.Properties.VIN);
				}
			}
			// The location row references the new event ID, which is why the event is inserted
			// first. A non-positive location ID aborts the move after the event row has already
			// been written.
			lc.VehicleLocationID = Melsabex.RALDERIA.DA.VehicleLocation.Insert(
				this.Properties.VehicleID
				, lc.VehicleEventID
				, intLocationID
				, dtmEventDate == DateTime.MinValue ? dtm.ToString() : dtmEventDate.ToString()
				, intParkZoneID
				, strBayLocation
				, strComments
				, ""
				, 0
				, 0);
			if (lc.VehicleLocationID <= 0)
			{
				throw new Exception("Move failed for VIN: " + this.Properties.VIN + " Unable to insert vehicle location record.");
			}
			// Runs after the location insert and is passed dtmEventDate as given, not the
			// substituted dtm.
			this.SyncVehicleInspectionBayLocation(intLocationID,  dtmEventDate, strBayLocation);

			//Sync with a pre-bay, if the vehicle is entering an inspection location
			Melsabex.RALDERIA.DA.ParkZoneRowBay.SyncVehicleLocationWithPrebay(
				this.Properties.VehicleID				//VehicleID
				, intLocationID							//LocationID
				, (int)enumEventID						//EventID
				, strBayLocation						//Bay Location 
				, lc.VehicleLocationID					//VehicleLocationID
				, lc.VehicleEventID						//VehicleEventID
				, intEventSourceID						//EventSourceID
				, intEventSourceRecordID);				//EventSourceRecordID


			// Only an explicit positive status is written; a status resolved from history above is
			// not re-inserted.
			if ((intStatusID > 0))
			{
				lc.VehicleStatusID = Melsabex.RALDERIA.DA.VehicleStatus.Insert(
					this.Properties.VehicleID
					, lc.VehicleEventID
					, intStatusID);
				if (lc.VehicleStatusID == 0)
				{
					throw new ValidationException("Failed to insert vehicle status record for VIN: " + this.Properties.VIN);
				}
			}
			return retval;
		}

		/// <summary>
		/// Forwards to the data layer's bay sync for this VehicleID.
		/// </summary>
		private void SyncVehicleInspectionBayLocation(int intLocationID, DateTime dtmEventDate, string strBayLocation)
		{
			Melsabex.RALDERIA.EltaVik.DA.Vehicle objVehicle = new Melsabex.RALDERIA.EltaVik.DA.Vehicle();
			objVehicle.SyncVehicleInspectionBayLocation(this.Properties.VehicleID, intLocationID, dtmEventDate, strBayLocation);
		}

		/// <summary>
		/// Records a paper inspection: an event row with the inspector as operator, then a status
		/// row with the fixed status ID 6. Returns the event ID.
		/// </summary>
		public int Paper(DateTime dtmEventDate, DateTime dtmWorkDate, string strShift, int intLocationID
			, string strInspector, EventLogItem objEventLogItem)
		{
			//_______________PARAMETER VALIDATION START_______________//
			if (Properties.VehicleID <= 0)
			{
				throw new Melsabex.Library.ValidationException("VIN: " + Properties.VIN + " does not exist.");
			}
			//__________________PARAMETER VALIDATION END____________________//
			
			int intRetVal = 0;
			LocationChangedEventResults lc;
			lc = new LocationChangedEventResults();

			lc.VehicleEvent = EnumEvent.VEHICLE_INSPECTED_PAPER;

			int intStatusID = 6;

			// The event date falls back to the work date and then to now, so with both MinValue
			// both strings use the current time. strShift must parse as a long.
			lc.VehicleEventID = 
				(int)Melsabex.RALDERIA.DA.VehicleEvent.Insert(
				this.Properties.VehicleID
				, (int)EnumEvent.VEHICLE_INSPECTED_PAPER
				, dtmWorkDate == DateTime.MinValue ? DateTime.Now.ToString() : dtmWorkDate.ToString()
				, long.Parse(strShift)
				, objEventLogItem.m_intUserID
				, strInspector
				, ""
				, objEventLogItem.m_intEventSourceRecordID
				, dtmEventDate == DateTime.MinValue ? (dtmWorkDate == DateTime.MinValue ? DateTime.Now.ToString() : dtmWorkDate.ToString()) : dtmEventDate.ToString()
				, objEventLogItem.m_intEventSourceID
				, ""
				, intLocationID
				, "");

			intRetVal = lc.VehicleEventID;
			if (intRetVal <= 0)
			{
				if (intRetVal == -2)
				{
					throw new Melsabex.Library.ValidationException("The vehicle event for vehicle " + this.Properties.VIN + " failed to insert because the eventID " + EnumEvent.VEHICLE_INSPECTED_PAPER + " is not an active event.");
				}
				else
				{
					throw new Melsabex.Library.ValidationException("An unknown error occured while inserting vehicle event " + EnumEvent.VEHICLE_INSPECTED_PAPER + " for vehicle " + this.Properties.VIN);
				}
			}
			
			// A status insert returning 0 throws after the event row has already been written.
			if (Melsabex.RALDERIA.DA.VehicleStatus.Insert(this.Properties.VehicleID, lc.VehicleEventID, intStatusID) == 0)
			{
				throw new Melsabex.Library.ValidationException("Failed to insert vehicle status record for VIN: " + this.Properties.VIN);
			}
			return intRetVal;

		}
		/// <summary>
		/// Gets the active GenericLoadVehicle for the vehicle.
		/// </summary>
		/// <returns></returns>
		public GenericLoadVehicle GetCurrentInTransitLoadVehicle(bool includeDummyLoads)
		{
			// Unlike the parameterless overload, this reads load-vehicle rows directly, optionally
			// including dummy loads, and uses only the first row. No tables, no rows or a 0 ID all
			// give null.
			using(DataSet ds = Melsabex.RALDERIA.DA.LoadVehicle.Fetch(this.Properties.VehicleID, "", includeDummyLoads))
			{
				if (ds.Tables.Count > 0 && ds.Tables[0].Rows.Count > 0)
				{
					int loadVehicleID = ds.Tables[0].Rows[0].ReplaceNull<int>("fdLoadVehicleID");
					if (loadVehicleID != 0) 
					{
						return new Melsabex.RALDERIA.EltaVik.BO.GenericLoadVehicle(loadVehicleID, LoadVehicleType.CLASSIC);
					}
				}
				return null;
			}
		}
	}
}

/*
 * Provides a typed list of a vehicle's planned carriers and a dashboard report builder. The
 * collection wraps CollectionBase. AddNewPlannedCarrierToVehicle persists a carrier through the
 * data layer before adding it in memory, while Add and the other members touch only the in-memory
 * list. The two static report methods stream rows from a data reader and copy the columns into one
 * entity per row. They then load a Vehicle, and a Location when one is set, per row to fill the
 * location display, and flag rows with no planned load as pending release.
 */
using System;
using System.Data;
using System.Collections;

//eltaVik
using Melsabex.RALDERIA.EltaVik.DA;
using Melsabex.RALDERIA.EltaVik.BusinessEntity;
using Melsabex.Library;

//Generics
using System.Collections.Generic;

namespace Melsabex.RALDERIA.EltaVik.BO
{
	#region VehiclePlannedCarrierCollection
	/// <summary>
	/// A collection of planned carriers for a vehicle.
	/// </summary>
	public class VehiclePlannedCarrierCollection : System.Collections.CollectionBase
	{
		#region Constructors

		public VehiclePlannedCarrierCollection() : base()
		{
		}

		public VehiclePlannedCarrierCollection(int capacity) : base(capacity)
		{
		}
		#endregion

		#region Methods

		/// <summary>
		/// Writes to the database first, so if that call throws, the item is not added to the list.
		/// Returns the list index of the added item.
		/// </summary>
		public int AddNewPlannedCarrierToVehicle(VehiclePlannedCarrier item)
		{
			Melsabex.RALDERIA.EltaVik.DA.Vehicle		objVehicle = new Melsabex.RALDERIA.EltaVik.DA.Vehicle();

			//Call the method to add the new planned carrier to the vehicle
			objVehicle.AddVehiclePlannedCarrier(item.VehicleID, item);

			//Now add the object to the internal collection
			return List.Add(item);
		}

		/// <summary>
		/// In-memory only; nothing is saved.
		/// </summary>
		public int Add(VehiclePlannedCarrier item)
		{
			return List.Add(item);
		}

		public void Insert(int index, VehiclePlannedCarrier item)
		{
			List.Insert(index, item);
		}
		public virtual void Remove(VehiclePlannedCarrier item)
		{
			List.Remove(item);
		}

		public bool Contains(VehiclePlannedCarrier item)
		{
			return List.Contains(item);
		}

		public int IndexOf(VehiclePlannedCarrier item)
		{
			return List.IndexOf(item);
		}

		public void CopyTo(VehiclePlannedCarrier[] array, int index)
		{
			List.CopyTo(array, index);
		}
		#endregion

		#region Accessors

		/// <summary>
		/// Casts stored items back to VehiclePlannedCarrier; an out-of-range index throws from the
		/// underlying list.
		/// </summary>
		public VehiclePlannedCarrier this[int index]
		{
			get {return (VehiclePlannedCarrier) List[index];}
			set {List[index] = value;}
		}
		#endregion
		#region Methods
		/// <summary>
		/// Returns the first item matching both origin and destination; failing that, the last item
		/// with a matching origin, or null. For example, with (origin 5, dest 7) and (5, 9), a
		/// search for (5, 8) returns (5, 9) and a search for (5, 7) returns (5, 7).
		/// </summary>
		public VehiclePlannedCarrier FindPlannedCarrier(int intOriginLocationID, int intDestinationLocationID)
		{
			VehiclePlannedCarrier pc = null;

			foreach (VehiclePlannedCarrier item in List)
			{
				if (item.OriginLocationID == intOriginLocationID)
				{	
					if (item.DestinationLocationID == intDestinationLocationID)
					{
						pc = item;
						return pc;
					}
					else
					{
						pc = item;
					}
				}
			}
			return pc;
		} 
		#endregion
	}
	
	#endregion
}


namespace Melsabex.RALDERIA.EltaVik.BO
{
	/// <summary>
	/// Summary description for VehiclePlannedCarrierDashboard.
	/// </summary>
	public class VehiclePlannedCarrierDashboard
	{		
		#region Constructors
		public VehiclePlannedCarrierDashboard()
		{
		}
		#endregion
		
		#region Methods
		/// <summary>
		/// Called to execute the report.
		/// </summary>
		public static VehiclePlannedCarrierDashboardCollection ExecuteReport(VehiclePlannedCarrierDashboardFilters objFilters)
		{
			// Builds one dashboard entity per reader row; the using block disposes the reader even
			// if mapping throws.
			VehiclePlannedCarrierDashboardCollection objRD = new VehiclePlannedCarrierDashboardCollection();
			
			using (IDataReader dr = Melsabex.RALDERIA.EltaVik.DA.VehiclePlannedCarrierDashboard.ExecuteReport(objFilters))
			{
				while (dr.Read())
				{		
					Melsabex.RALDERIA.EltaVik.BusinessEntity.VehiclePlannedCarrierDashboard		objRDI = new Melsabex.RALDERIA.EltaVik.BusinessEntity.VehiclePlannedCarrierDashboard();
					
					objRDI.VehicleID = dr.ReplaceNull<int>("fdVehicleID");
					objRDI.CurrentCondition = dr.ReplaceNull<int>("fdCondition");
					objRDI.LocationID = dr.ReplaceNull<int>("fdLocationID");
					objRDI.VIN = dr.ReplaceNull<string>("fdVIN");
					objRDI.Region = dr.ReplaceNull<string>("fdRegion");
					objRDI.Model = dr.ReplaceNull<string>("fdModel");
					objRDI.ModelName = dr.ReplaceNull<string>("fdModelName");
					objRDI.ModelID = dr.ReplaceNull<int>("fdModelID");
					objRDI.ShipToDealer = dr.ReplaceNull<string>("fdShipToDealer");
					objRDI.ShipToDealerID = dr.ReplaceNull<int>("fdShipToDealerID");
					objRDI.DealerCode = dr.ReplaceNull<string>("fdDealerCode");
					objRDI.ShipToDealerCode = dr.ReplaceNull<string>("fdShipToDealerCode");

					// BillToDealer is filled from the fdDealerName column.
					objRDI.BillToDealer = dr.ReplaceNull<string>("fdDealerName");
					objRDI.CurrentLoadID = dr.ReplaceNull<int>("fdCurrentLoadID");
					objRDI.CurrentLoadName = dr.ReplaceNull<string>("fdCurrentLoadName");
					objRDI.CurrentLoadModeIdentifier = dr.ReplaceNull<string>("fdCurrentLoadModeIdentifier");
					objRDI.PlannedLoadID = dr.ReplaceNull<int>("fdPlannedLoadID");
					objRDI.PlannedLoadModeIdentifier = dr.ReplaceNull<string>("fdPlannedLoadModeIdentifier");
					objRDI.PlannedLoadName = dr.ReplaceNull<string>("fdPlannedLoadName");
					objRDI.CurrentPlannedCarrierID = dr.ReplaceNull<int>("fdCurrentPlannedCarrierID");
					objRDI.CurrentPlannedCarrier = dr.ReplaceNull<string>("fdCurrentPlannedCarrier");
					// This arrival column name has no fd prefix, unlike the other columns read
					// here.
					objRDI.EstimatedOrActualArrival = dr.ReplaceNull<DateTime>("EstimatedActualArrival");
					objRDI.CarrierAllocEvent = dr.ReplaceNull<DateTime>("fdCarrierAllocEvent");
					objRDI.PendingLoadEvent = dr.ReplaceNull<string>("fdPendingLoadEvent");
					objRDI.BayLocation = dr.ReplaceNull<string>("fdBayLocation");
					objRDI.RouteCode = dr.ReplaceNull<string>("fdRouteCode");
					objRDI.Intermediate = dr.ReplaceNull<string>("fdIntermediate");

					// Each row builds a full Vehicle, which runs an entity load and a
					// current-location lookup, so the number of queries grows with the row count.
					Vehicle  v = new Vehicle( objRDI.VehicleID );	//Only hit database for location if the vehicle's current location is available as indicated by another call to the database
					// A current location ID of 0 is shown as In transit; otherwise the location's
					// name is looked up.
					if (v.Properties.CurrentLocationID != 0)
					{
						Location	l = new Location( v.Properties.CurrentLocationID );
						objRDI.CurrentLocationDisplay = l.Properties.LocationName;
					}
					else
					{
						objRDI.CurrentLocationDisplay = "In transit";
					}

					//No pending load event for the vehicle
					if (objRDI.PendingLoadEvent == null || objRDI.PendingLoadEvent.Trim() == "")
					{
						// The red Pending Release HTML marker is set only when the row has no
						// pending load event text and no planned load. Rows with a planned load
						// keep the empty value.
						if (objRDI.PlannedLoadID == 0)
						{
							objRDI.PendingLoadEvent = "<font color=\"red\">Pending Release</font>";
						}
					}

					objRD.Add(objRDI);
				}
			}
			return objRD;
		}

		/// <summary>
		/// Called to execute the report - Talvedex version.
		/// </summary>
		public static VehiclePlannedCarrierDashboardCollection ExecuteTalvedexReport(VehiclePlannedCarrierDashboardFilters objReportFilter)
		{
			// Same mapping as ExecuteReport against the Talvedex data source, plus
			// ProductionStatusCode from fdProductionStatus. fdPendingLoadEvent is not read here,
			// so the pending check below sees the entity's initial PendingLoadEvent.
			VehiclePlannedCarrierDashboardCollection objRD = new VehiclePlannedCarrierDashboardCollection();
			
			using (IDataReader dr = Melsabex.RALDERIA.EltaVik.DA.VehiclePlannedCarrierDashboard.ExecuteTalvedexReport(objReportFilter))
			{
				while (dr.Read())
				{		
					Melsabex.RALDERIA.EltaVik.BusinessEntity.VehiclePlannedCarrierDashboard		objRDI = new Melsabex.RALDERIA.EltaVik.BusinessEntity.VehiclePlannedCarrierDashboard();
					
					objRDI.VehicleID = dr.ReplaceNull<int>("fdVehicleID");
					objRDI.CurrentCondition = dr.ReplaceNull<int>("fdCondition");
					objRDI.LocationID = dr.ReplaceNull<int>("fdLocationID");
					objRDI.VIN = dr.ReplaceNull<string>("fdVIN");
					objRDI.Region = dr.ReplaceNull<string>("fdRegion");
					objRDI.Model = dr.ReplaceNull<string>("fdModel");
					objRDI.ModelName = dr.ReplaceNull<string>("fdModelName");
					objRDI.ModelID = dr.ReplaceNull<int>("fdModelID");
					objRDI.ShipToDealer = dr.ReplaceNull<string>("fdShipToDealer");
					objRDI.ShipToDealerID = dr.ReplaceNull<int>("fdShipToDealerID");
					objRDI.DealerCode = dr.ReplaceNull<string>("fdDealerCode");
					objRDI.ShipToDealerCode = dr.ReplaceNull<string>("fdShipToDealerCode");

					objRDI.BillToDealer = dr.ReplaceNull<string>("fdDealerName");
					objRDI.CurrentLoadID = dr.ReplaceNull<int>("fdCurrentLoadID");
					objRDI.CurrentLoadName = dr.ReplaceNull<string>("fdCurrentLoadName");
					objRDI.CurrentLoadModeIdentifier = dr.ReplaceNull<string>("fdCurrentLoadModeIdentifier");
					objRDI.PlannedLoadID = dr.ReplaceNull<int>("fdPlannedLoadID");
					objRDI.PlannedLoadModeIdentifier = dr.ReplaceNull<string>("fdPlannedLoadModeIdentifier");
					objRDI.PlannedLoadName = dr.ReplaceNull<string>("fdPlannedLoadName");
					objRDI.CurrentPlannedCarrierID = dr.ReplaceNull<int>("fdCurrentPlannedCarrierID");
					objRDI.CurrentPlannedCarrier = dr.ReplaceNull<string>("fdCurrentPlannedCarrier");
					objRDI.EstimatedOrActualArrival = dr.ReplaceNull<DateTime>("EstimatedActualArrival");
					objRDI.CarrierAllocEvent = dr.ReplaceNull<DateTime>("fdCarrierAllocEvent");
					objRDI.BayLocation = dr.ReplaceNull<string>("fdBayLocation");
					objRDI.RouteCode = dr.ReplaceNull<string>("fdRouteCode");
					objRDI.Intermediate = dr.ReplaceNull<string>("fdIntermediate");
					objRDI.ProductionStatusCode = dr.ReplaceNull<string>("fdProductionStatus");
					Vehicle  v = new Vehicle( objRDI.VehicleID );	//Only hit database for location if the vehicle's current location is available as indicated by another call to the database
					if (v.Properties.CurrentLocationID != 0)
					{
						Location	l = new Location( v.Properties.CurrentLocationID );
						objRDI.CurrentLocationDisplay = l.Properties.LocationName;
					}
					else
					{
						objRDI.CurrentLocationDisplay = "In transit";
					}
					//No pending load event for the vehicle
					if (objRDI.PendingLoadEvent == null || objRDI.PendingLoadEvent.Trim() == "")
					{
						if (objRDI.PlannedLoadID == 0)
						{
							objRDI.PendingLoadEvent = "<font color=\"red\">Pending Release</font>";
						}
					}

					objRD.Add(objRDI);
					
				}
			}
			return objRD;
		}
		#endregion
	}
}

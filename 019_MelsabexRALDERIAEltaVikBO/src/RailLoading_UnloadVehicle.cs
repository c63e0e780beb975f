/*
 * Fetches a vehicle's reserved rail-string position for unloading, given a rail string ID and a
 * VIN. It maps each row the data reader returns into one RailLoading_UnloadVehicle, using
 * ReplaceNull for every column, and collects these objects into a list.
 */
namespace Melsabex.RALDERIA.EltaVik.BO
{
	using System.Collections.Generic;
	using Melsabex.Library;

	public class RailLoading_UnloadVehicle
	{
		public int Row { get; set; }

		public int RailStringReservationID { get; set; }

		public int RailStringID { get; set; }

		public int ReservedTrackLoadingPosition { get; set; }

		public string ReservedDeckLetter { get; set; }

		public int ReservedUnitPosition { get; set; }

		public int LoadID { get; set; }

		public int LoadVehicleID { get; set; }

		public int VehicleID { get; set; }

		public string VIN { get; set; }

		public int RailStringLoadingCursorID { get; set; }

		public int RailLoadID { get; set; }

		/// <summary>
		/// Gets the unloading details of vehicle.
		/// </summary>
		/// <param name="railStringID">The Rail string id.</param>
		/// <param name="VIN">The VIN Number.</param>
		/// <returns>value of unloading details of vehicle.</returns>
		public static List<RailLoading_UnloadVehicle> UnloadVehicleRequest(int railStringID, string VIN)
		{
			List<RailLoading_UnloadVehicle> UnloadVehicleData = new List<RailLoading_UnloadVehicle>();

			Melsabex.RALDERIA.EltaVik.DA.RailLoading dalRailLoading = new Melsabex.RALDERIA.EltaVik.DA.RailLoading();

			// The reader is disposed at the end of the using block, so every value is copied into
			// objects before it closes.
			using (System.Data.IDataReader r = dalRailLoading.RailStringLoading_UnloadVehicleSelect(railStringID, VIN))
			{
				while (r.Read())
				{
					RailLoading_UnloadVehicle UnloadVehicle = new RailLoading_UnloadVehicle();

					UnloadVehicle.Row = r.ReplaceNull<int>("Row");

					UnloadVehicle.RailStringReservationID = r.ReplaceNull<int>("fdRailStringReservationID");

					UnloadVehicle.RailStringID = r.ReplaceNull<int>("fdRailStringID");

					UnloadVehicle.ReservedTrackLoadingPosition = r.ReplaceNull<int>("fdReservedTrackLoadingPosition");

					UnloadVehicle.ReservedDeckLetter = r.ReplaceNull<string>("fdReservedDeckLetter");

					UnloadVehicle.ReservedUnitPosition = r.ReplaceNull<int>("fdReservedUnitPosition");

					UnloadVehicle.LoadID = r.ReplaceNull<int>("fdLoadID");

					UnloadVehicle.LoadVehicleID = r.ReplaceNull<int>("fdLoadVehicleID");

					UnloadVehicle.VehicleID = r.ReplaceNull<int>("fdVehicleID");

					// The VIN property is filled from the fdWholeVIN column, not from a column
					// named after the property.
					UnloadVehicle.VIN = r.ReplaceNull<string>("fdWholeVIN");

					UnloadVehicle.RailStringLoadingCursorID = r.ReplaceNull<int>("fdRailStringLoadingCursorID");

					UnloadVehicle.RailLoadID = r.ReplaceNull<int>("fdRailLoadID");

					UnloadVehicleData.Add(UnloadVehicle);
				}
			}

			// If the query returns no rows, the result is an empty list and not null.
			return UnloadVehicleData;
		}
	}
}

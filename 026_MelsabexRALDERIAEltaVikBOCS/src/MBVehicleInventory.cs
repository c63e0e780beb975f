/*
 * Wraps one vehicle inventory record and the stored procedures that read, insert and change it.
 * The constructor taking a vehicle ID fills the properties from the database through Dapper;
 * Insert and the single-column updates are static and work by ID, while the instance Update sends
 * the fdVehicleInventoryID already held by the object, so that object should be loaded or have its
 * ID set first. The two U-code methods go through the Entity Framework context instead. Each
 * method opens and disposes its own connection or context, so no state is shared between calls.
 */
using Melsabex.Data;
using Melsabex.RALDERIA.EltaVik.DA;

using System;
using System.Data;
using System.Data.Common;
using System.Data.SqlClient;
using System.Data.Entity;
using System.Collections.Generic;
using System.Linq;
using Dapper;
using Melsabex.RALDERIA.EltaVik.Common;
using Melsabex.RALDERIA.EltaVik.Entity;
using Melsabex.RALDERIA.EltaVik.EntityDataModel;

namespace Melsabex.RALDERIA.EltaVik.BO.CS
{
    public class MBVehicleInventory
    {
		#region PublicProperties

		/// <summary>
		/// Key sent by the instance Update; stays 0 on an object built with the parameterless
		/// constructor unless set.
		/// </summary>
		public Int32 fdVehicleInventoryID { get; set; }
		public Int32 fdVehicleID { get; set; }
		public decimal? fdMSRP { get; set; }
		public string fdAccessories { get; set; }
		public string fdPONumber { get; set; }
		public string fdModel { get; set; }
		public string fdCarrierAccessoryCode { get; set; }
		public string fdColorCode { get; set; }
		public string fdVehicleType { get; set; }
		public string fdPFD { get; set; }
		public string fdUCode { get; set; }
		public DateTime? fdUCodeCreateDate { get; set; }
		public int? fd301UpdateCount { get; set; }
		public string fdRegion { get; set; }
		public string fdDistrict { get; set; }
		public string fdZone { get; set; }
		public string fdOriginVPC { get; set; }
		public DateTime fdCreateDate { get; set; }
		public string fdLoadKey { get; set; }

		#endregion
		#region Class Constructors

		public MBVehicleInventory()
		{
		}

		/// <summary>
		/// If the procedure returns several rows, each pass overwrites the properties, so the last
		/// row wins; with no rows every property keeps its default and fdVehicleInventoryID stays
		/// 0.
		/// </summary>
		public MBVehicleInventory(int vehicleID)
		{
			using (SqlConnection vSQL = new SqlConnection(ConfigCache.GetConStr("RALDERIA")))
			{
				dynamic vSelectParams = new System.Dynamic.ExpandoObject();
				vSelectParams.VehicleID = vehicleID;
				// The expando is cast to object because extension methods such as Dapper's Query
				// cannot be dispatched with a dynamic argument; buffered is true, so all rows are
				// read before the connection is disposed.
				var vSelect = vSQL.Query<MBVehicleInventory>("MB.spVehicleInventorySelectByVehicleID", (object)vSelectParams, null, true, null, CommandType.StoredProcedure);

				if (vSelect != null)
				{
					foreach (var vInv in vSelect)
					{
						this.fdVehicleInventoryID = vInv.fdVehicleInventoryID;
						this.fdVehicleID = vInv.fdVehicleID;
						// Null columns become 0 or an empty string, so a null MSRP reads as 0;
						// fdUCodeCreateDate is copied as is and can stay null.
						this.fdMSRP = vInv.fdMSRP ?? 0;
						this.fdAccessories = vInv.fdAccessories ?? string.Empty;
						this.fdPONumber = vInv.fdPONumber ?? string.Empty;
						this.fdModel = vInv.fdModel ?? string.Empty;
						this.fd301UpdateCount = vInv.fd301UpdateCount ?? 0;
						this.fdCreateDate = vInv.fdCreateDate;
						this.fdCarrierAccessoryCode = vInv.fdCarrierAccessoryCode ?? string.Empty;
						this.fdColorCode = vInv.fdColorCode ?? string.Empty;
						this.fdVehicleType = vInv.fdVehicleType ?? string.Empty;
						this.fdPFD = vInv.fdPFD ?? string.Empty;
						this.fdUCode = vInv.fdUCode ?? string.Empty;
						this.fdUCodeCreateDate = vInv.fdUCodeCreateDate;
						this.fdRegion = vInv.fdRegion ?? string.Empty;
						this.fdDistrict = vInv.fdDistrict ?? string.Empty;
						this.fdZone = vInv.fdZone ?? string.Empty;
						this.fdOriginVPC = vInv.fdOriginVPC ?? string.Empty;
						this.fdLoadKey = vInv.fdLoadKey ?? string.Empty;
					}
				}
			}
		}
		#endregion

		#region PublicData_Operations

		/// <summary>
		/// evtInfo is dereferenced for the user and event-source IDs, so it cannot be null; ToList
		/// runs the procedure and reads its rows before the context is disposed.
		/// </summary>
		public static List<MB_spVehicleInventoryBulkUpdateUCodes_Result> BulkUpdateUCodes(string vinList, string ucode, EventLogItem evtInfo)
		{
			using (var vSQLEntities = new RALDERIAEntities())
			{
				return vSQLEntities.MB_spVehicleInventoryBulkUpdateUCodes(vinList, ucode, evtInfo.m_intUserID, evtInfo.m_intEventSourceID, evtInfo.m_intEventSourceRecordID).ToList();
			}
		}
		/// <summary>
		/// ToList reads every active row while the context is still open, since the returned list
		/// outlives it.
		/// </summary>
		public static List<MB_spUCodeFromFVSServicesFetchActive_Result> UCodesFetchActive()
		{
			using (var vSQLEntities = new RALDERIAEntities())
			{
				return vSQLEntities.MB_spUCodeFromFVSServicesFetchActive().ToList();
			}
		}
		/// <summary>
		/// Insert vehicle inventory
		/// </summary>
		/// <returns>New vehicle inventory ID</returns>
		public static int Insert(int vehicleID, string poNumber, string model, decimal? msrp, string accessories,
						string carrierAccessoryCode, string colorCode, string vehicleType, string pfd, string uCode, DateTime? uCodeCreateDate,
						string region, string district, string zone, string originVPC)
		{
			using (SqlConnection vSQL = new SqlConnection(ConfigCache.GetConStr("RALDERIA")))
			{
				dynamic vInsertParams = new System.Dynamic.ExpandoObject();
				vInsertParams.VehicleID = vehicleID;
				vInsertParams.PONumber = poNumber;
				vInsertParams.Model = model;
				vInsertParams.MSRP = msrp;
				vInsertParams.Accessories = accessories;
				vInsertParams.CarrierAccessoryCode = carrierAccessoryCode;
				vInsertParams.ColorCode = colorCode;
				vInsertParams.VehicleType = vehicleType;
				vInsertParams.PFD = pfd;
				vInsertParams.UCode = uCode;
				vInsertParams.UCodeCreateDate = uCodeCreateDate;
				vInsertParams.Region = region;
				vInsertParams.District = district;
				vInsertParams.Zone = zone;
				vInsertParams.OriginVPC = originVPC;


				// The new ID is the first integer the procedure selects; FirstOrDefault yields 0
				// when it selects nothing.
				var vInsert = vSQL.Query<int>("MB.spVehicleInventoryInsert", (object)vInsertParams, null, true, null, CommandType.StoredProcedure);

				return vInsert.FirstOrDefault();
			}
		}
		/// <summary>
		/// MSRP, accessories and vehicle type are not sent, and this object's properties are not
		/// refreshed with the new values; the result is the first integer returned, or 0 if none.
		/// </summary>
		public int Update(string poNumber, string model, string carrierAccessoryCode, string colorCode, 
							string pfd, string uCode, DateTime? uCodeCreateDate, string region, string district, 
							string zone, string originVPC)
		{
			using (SqlConnection vSQL = new SqlConnection(ConfigCache.GetConStr("RALDERIA")))
			{
				dynamic vUpdateParams = new System.Dynamic.ExpandoObject();
				// Taken from the object, not from a parameter: an object never loaded sends ID 0.
				vUpdateParams.VehicleInventoryID = this.fdVehicleInventoryID;
				vUpdateParams.PONumber = poNumber;
				vUpdateParams.Model = model;
				vUpdateParams.CarrierAccessoryCode = carrierAccessoryCode;
				vUpdateParams.ColorCode = colorCode;
				vUpdateParams.PFD = pfd;
				vUpdateParams.UCode = uCode;
				vUpdateParams.UCodeCreateDate = uCodeCreateDate;
				vUpdateParams.Region = region;
				vUpdateParams.District = district;
				vUpdateParams.Zone = zone;
				vUpdateParams.OriginVPC = originVPC;

				var vUpdate = vSQL.Query<int>("MB.spVehicleInventoryUpdate", (object)vUpdateParams, null, true, null, CommandType.StoredProcedure);

				return vUpdate.FirstOrDefault();
			}
		}

		/// <summary>
		/// A null skeletonID is passed on as a null parameter value, which is how the column can be
		/// set empty.
		/// </summary>
		public static int UpdateSkeletonID(int vehicleInventoryID, int? skeletonID)
		{
			using (SqlConnection vSQL = new SqlConnection(ConfigCache.GetConStr("RALDERIA")))
			{
				dynamic vUpdateParams = new System.Dynamic.ExpandoObject();
				vUpdateParams.VehicleInventoryID = vehicleInventoryID;
				vUpdateParams.SkeletonID = skeletonID;
				var vUpdate = vSQL.Query<int>("MB.spVehicleInventoryUpdateSkeletonID", (object)vUpdateParams, null, true, null, CommandType.StoredProcedure);

				return vUpdate.FirstOrDefault();
			}
		}

		/// <summary>
		/// Same pattern as the other single-column updates: the first integer selected by the
		/// procedure, or 0 when it selects no rows.
		/// </summary>
		public static int UpdateOriginVPC(int vehicleInventoryID, string originVPC)
		{
			using (SqlConnection vSQL = new SqlConnection(ConfigCache.GetConStr("RALDERIA")))
			{
				dynamic vUpdateParams = new System.Dynamic.ExpandoObject();
				vUpdateParams.VehicleInventoryID = vehicleInventoryID;
				vUpdateParams.OriginVPC = originVPC;
				var vUpdate = vSQL.Query<int>("MB.spVehicleInventoryUpdateOriginVPC", (object)vUpdateParams, null, true, null, CommandType.StoredProcedure);

				return vUpdate.FirstOrDefault();
			}
		}

		/// <summary>
		/// The load key is set only here; neither Insert nor Update sends it.
		/// </summary>
		public static int UpdateLoadKey(int vehicleInventoryID, string loadKey)
		{
			using (SqlConnection vSQL = new SqlConnection(ConfigCache.GetConStr("RALDERIA")))
			{
				dynamic vUpdateParams = new System.Dynamic.ExpandoObject();
				vUpdateParams.VehicleInventoryID = vehicleInventoryID;
				vUpdateParams.LoadKey = loadKey;
				var vUpdate = vSQL.Query<int>("MB.spVehicleInventoryUpdateLoadKey", (object)vUpdateParams, null, true, null, CommandType.StoredProcedure);

				return vUpdate.FirstOrDefault();
			}
		}

		#endregion
	}
}

/*
 * Maps load-vehicle rows in the RALDERIA database to and from LoadVehicle business objects, and to
 * the BelviriaLoadVehicle variant that also carries securement and accessories, by calling stored
 * procedures through SqlData. Public methods fill the inherited parameter tables
 * m_htbSelectParams, m_htbUpdateParams and m_htbInsertParams. They then hand off to the private
 * Select, Update or Insert helpers, which check for the keys they need before running their
 * procedure. Reads pass through setPropertiesBasic, which copies each returned row onto the
 * business object. Single-value lookups build their own local Hashtable instead of using the
 * shared ones.
 */
using System;
using System.Data;
using System.Collections;
using System.Transactions;

using Melsabex.Data;
using Melsabex.Transactions;
using Melsabex.Library;

using Melsabex.RALDERIA.EltaVik.BusinessEntity;
using Melsabex.RALDERIA.EltaVik.DA;

namespace Melsabex.RALDERIA.EltaVik.DA
{
/// <summary>
/// A Data Access class for the LoadVehicle Table in the RALDERIA Database.
/// </summary>
	public class LoadVehicle : DABase
	{
		public LoadVehicle( ) : base()	{
		}
#region Public Methods
		public void getObjectInfo(int intLoadVehicleID, Melsabex.RALDERIA.EltaVik.BusinessEntity.LoadVehicle objLVData) {
			m_htbSelectParams.Add("@LoadVehicleID", intLoadVehicleID);
			try {
				// The DataSet is also disposed inside setPropertiesBasic and again here; these
				// disposals come before the using block ends.
				using(DataSet ds = Select()){
					setPropertiesBasic(ds, objLVData);
				    ds.Dispose();
			    }
			} catch (Exception excp) {
				throw excp;
			}
		}

		/// <summary>
		/// Resolves the ID from VIN and trip number first, then reuses the by-ID overload, so the
		/// object is filled only when a positive ID comes back.
		/// </summary>
		public void getObjectInfo(string strVIN, string strTripNumber, Melsabex.RALDERIA.EltaVik.BusinessEntity.LoadVehicle objLVBE) {
			m_htbSelectParams.Add("@VIN", strVIN);
			m_htbSelectParams.Add("@TripNumber", strTripNumber);
			int id = SelectByVINandTripNumber();
			if(id > 0){
				objLVBE.SetLoadVehicleID(id);	
				// The whole select table is handed to the procedure call, so @VIN and @TripNumber
				// are removed before the by-ID lookup adds @LoadVehicleID.
				m_htbSelectParams.Clear();
				getObjectInfo(id, objLVBE);
			}
		}

		public void getObjectInfo(int intLoadID, int intVechicleID, Melsabex.RALDERIA.EltaVik.BusinessEntity.LoadVehicle objLVBE) {

		}

		/// <summary>
		/// Same by-ID load as the first overload, and BelviriaLoadVehicle is accepted by
		/// setPropertiesBasic as a LoadVehicle. On top of that, the two extra columns are copied
		/// from every returned row, so the last row wins.
		/// </summary>
		public void getObjectInfo(int intLoadVehicleID, BelviriaLoadVehicle objLVData) {
			m_htbSelectParams.Add("@LoadVehicleID", intLoadVehicleID);
			// The read runs inside a new TxScope created with RequiresNew. Complete is reached
			// only if Select and the copying finish without throwing.
			using(TxScope ts = new TxScope(TransactionScopeOption.RequiresNew)) {	//start new trans
				using (DataSet ds = Select())
				{
					this.setPropertiesBasic(ds,objLVData);
					DataTable dt = ds.Tables[0];
					foreach (DataRow drw in dt.Rows)
					{
						objLVData.Securement = drw.ReplaceNull<string>("fdSecurement");
						objLVData.Accessories = drw.ReplaceNull<string>("fdAccessories");
					}
					ds.Dispose();
				}
				ts.Complete();	//end transaction scope 
			}
		}

		/// <summary>
		/// Copies each column of every row in the first table onto objLVData; with several rows the
		/// last row's values remain, and with no rows the object is left unchanged.
		/// </summary>
		private void setPropertiesBasic(DataSet dstInfo, Melsabex.RALDERIA.EltaVik.BusinessEntity.LoadVehicle objLVData) {
				DataTable dt = dstInfo.Tables[0];
				foreach (DataRow drw in dt.Rows)
				{
					// The ID and load ID go through setter methods instead of property assignment.
					objLVData.SetLoadVehicleID(drw.ReplaceNull<int>("fdLoadVehicleID"));
					objLVData.SetLoadID(drw.ReplaceNull<int>("fdLoadID"));
					objLVData.VehicleID = drw.ReplaceNull<int>("fdVehicleID",0);
					objLVData.ActualArrivalDate = drw.ReplaceNull<DateTime>("fdActualArrivalDate",DateTime.MinValue);
					objLVData.ActualDepartureDate = drw.ReplaceNull<DateTime>("fdActualDepartureDate",DateTime.MinValue);
					objLVData.DestinationLocationID = drw.ReplaceNull<int>("fdDestinationID",0);
					objLVData.OriginLocationID = drw.ReplaceNull<int>("fdOriginID",0);
					objLVData.EstimatedArrivalDate = drw.ReplaceNull<DateTime>("fdScheduledArrivalDate",DateTime.MinValue);
					objLVData.EstimatedDepartureDate = drw.ReplaceNull<DateTime>("fdScheduledDepartureDate",DateTime.MinValue);
                    objLVData.Comments = drw.ReplaceNull<string>("fdComment","");
                    objLVData.UnitPosition = drw.ReplaceNull<string>("fdUnitPosition","");
					objLVData.BeginDate = drw.ReplaceNull<DateTime>("fdBeginDate",DateTime.MinValue);
					objLVData.EndDate = drw.ReplaceNull<DateTime>("fdEndDate",DateTime.MinValue);
					objLVData.DealerID = drw.ReplaceNull<int>("fdDealerID",0);
					objLVData.RouteID = drw.ReplaceNull<int>("fdRouteID",0);
					objLVData.BeginVehicleEventID = drw.ReplaceNull<int>("fdBeginVehicleEventID",0);
					objLVData.EndVehicleEventID = drw.ReplaceNull<int>("fdEndVehicleEventID");
					objLVData.OriginLocationName = drw.ReplaceNull<string>("fdLocationNameOrigin");
					objLVData.DestinationLocationName = drw.ReplaceNull<string>("fdLocationNameDestination");
					objLVData.TripNumber = drw.ReplaceNull<string>("fdTripNumber");
					objLVData.CurrentInspectionCondition = drw.ReplaceNull<int>("fdCondition");
					objLVData.IDMVINHistoryID = drw.ReplaceNull<int>("fdIDMVINHistoryID");
                    // PODDate is read as a nullable DateTime, unlike the other dates, which are
                    // given DateTime.MinValue as their fallback.
                    objLVData.PODDate = drw.ReplaceNull<DateTime?>("fdPODDate");
				}
				dstInfo.Dispose();
		}

		/// <summary>
		/// Adds the two Belviria-only parameters, then the shared ones, before running the update;
		/// the returned value is the object's own ID, not a value read back from the database.
		/// </summary>
		public virtual int Update(BelviriaLoadVehicle objLV) {
			 m_htbUpdateParams.Add( "@Securement", objLV.Securement );
			 m_htbUpdateParams.Add( "@Accessories",objLV.Accessories );
			 setUpdateBasicParameters(objLV);
			 Update();
			 return objLV.LoadVehicleID;
		}

		public virtual int Update(Melsabex.RALDERIA.EltaVik.BusinessEntity.LoadVehicle objLV) {
			 setUpdateBasicParameters(objLV);
			 Update();
			 return objLV.LoadVehicleID;
		}

		private void setUpdateBasicParameters(Melsabex.RALDERIA.EltaVik.BusinessEntity.LoadVehicle objLV) {
			m_htbUpdateParams.Add(	"@LoadVehicleID", objLV.LoadVehicleID );
			m_htbUpdateParams.Add(	"@UnitPosition", objLV.UnitPosition.ToDBNull());
			m_htbUpdateParams.Add(	"@ScheduledDepartureDate", objLV.EstimatedDepartureDate.ToDBNull());
			m_htbUpdateParams.Add(	"@ScheduledArrivalDate", objLV.EstimatedArrivalDate.ToDBNull());
			m_htbUpdateParams.Add(	"@OriginID", objLV.OriginLocationID.ToDBNull());
			m_htbUpdateParams.Add(	"@DestinationID", objLV.DestinationLocationID.ToDBNull());
			m_htbUpdateParams.Add(	"@RouteID", objLV.RouteID.ToDBNull());
			m_htbUpdateParams.Add(	"@DealerID", objLV.DealerID.ToDBNull());
			m_htbUpdateParams.Add(	"@Comment", objLV.Comments.ToDBNull());
			m_htbUpdateParams.Add(	"@TripNumber", objLV.TripNumber.ToDBNull());
			m_htbUpdateParams.Add(	"@IDMVINHistoryID", objLV.IDMVINHistoryID.ToDBNull());
		}

		public int Insert(Melsabex.RALDERIA.EltaVik.BusinessEntity.LoadVehicle objLV) {
			setInsertBasicParameters(objLV);
			return Insert();
		}
		public int Insert(BelviriaLoadVehicle objLV) {			
			m_htbInsertParams.Add(	"@Accessories", objLV.Accessories.ToDBNull()	);	//Added 10-26-2006
			// Unlike Accessories, Securement is added without ToDBNull.
			m_htbInsertParams.Add(	"@Securement", objLV.Securement 				);	//Added 10-26-2006
			setInsertBasicParameters(objLV);
			return Insert();
		}

		/// <summary>
		/// LoadID and VehicleID are added as they are; the other values pass through ToDBNull, and
		/// Comment and UnitPosition get an extra argument.
		/// </summary>
		private void setInsertBasicParameters(Melsabex.RALDERIA.EltaVik.BusinessEntity.LoadVehicle objLV) {
			m_htbInsertParams.Add(	"@LoadID",					objLV.LoadID);
			m_htbInsertParams.Add(	"@VehicleID",				objLV.VehicleID); 
			m_htbInsertParams.Add(	"@ActualDepartureDate",		objLV.ActualDepartureDate.ToDBNull()); 
			m_htbInsertParams.Add(	"@ActualArrivalDate",		objLV.ActualArrivalDate.ToDBNull()); 
			m_htbInsertParams.Add(	"@DestinationID",			objLV.DestinationLocationID.ToDBNull()); 
			m_htbInsertParams.Add(	"@Comment",					objLV.Comments.ToDBNull(""));  
			m_htbInsertParams.Add(	"@UnitPosition",			objLV.UnitPosition.ToDBNull(""));  
			m_htbInsertParams.Add(	"@OriginID",				objLV.OriginLocationID.ToDBNull()); 
			m_htbInsertParams.Add(	"@DealerID",				objLV.DealerID.ToDBNull()); 
			m_htbInsertParams.Add(	"@BeginVehicleEventID",		objLV.BeginVehicleEventID.ToDBNull()); 
			m_htbInsertParams.Add(	"@BeginDate",				objLV.BeginDate.ToDBNull()); 
			m_htbInsertParams.Add(	"@EndVehicleEventID",		objLV.EndVehicleEventID.ToDBNull()); 
			m_htbInsertParams.Add(	"@EndDate",					objLV.EndDate.ToDBNull()); 
			m_htbInsertParams.Add(	"@ScheduledArrivalDate",	objLV.EstimatedArrivalDate.ToDBNull()); 
			m_htbInsertParams.Add(	"@ScheduledDepartureDate",	objLV.EstimatedDepartureDate.ToDBNull()); 
			m_htbInsertParams.Add(	"@RouteID",					objLV.RouteID.ToDBNull()); 
			m_htbInsertParams.Add(	"@TripNumber",				objLV.TripNumber.ToDBNull()); 
			m_htbInsertParams.Add(	"@IDMVINHistoryID",			objLV.IDMVINHistoryID.ToDBNull()); 
		}

		/// <summary>
		/// Uses a local parameter table, so the shared tables are untouched.
		/// </summary>
		public void CloseVehicleOnLoad(Melsabex.RALDERIA.EltaVik.BusinessEntity.LoadVehicle objLV, int intVehicleEventID, string strEndDate){
			Hashtable htb = new Hashtable();
			htb.Add("@VehicleID", objLV.VehicleID);
			htb.Add("@LoadID", objLV.LoadID);
			htb.Add("@VehicleEventID", intVehicleEventID);
			htb.Add("@EndDate", strEndDate);
			SqlData.RunSql("RALDERIA","[dbo].[spLoadVehicleRemoveVINFromLoad]",htb,CommandType.StoredProcedure);
			// EndDate is parsed only after the procedure has run. A string that DateTime.Parse
			// rejects throws FormatException even though the database call already completed.
			objLV.EndDate = DateTime.Parse(strEndDate);
		}

		public int FetchLoadVehicleIdByLoadIDVehicleID(int intLoadID, int intVehicleID) {
			Hashtable htb = new Hashtable();
			htb.Add("@VehicleID", intVehicleID);
			htb.Add("@LoadID", intLoadID);
			return (int)SqlData.RunSql("RALDERIA", "[dbo].[spLoadVehicleIDByLoadIDVehicleIDFetch]", htb, CommandType.StoredProcedure)["@RETURN_VALUE"];
		}

		/// <summary>
		/// Runs spLoadVehicleInsert with whatever has accumulated in the insert table.
		/// </summary>
		private int Insert() {
			return (int)SqlData.RunSql("RALDERIA","[dbo].[spLoadVehicleInsert]",m_htbInsertParams,CommandType.StoredProcedure)["@RETURN_VALUE"];
		}
		private void Update() {
			// Guards the update so it never runs without the row key; the public Update overloads
			// satisfy this through setUpdateBasicParameters.
			if(m_htbUpdateParams.ContainsKey("@LoadVehicleID")){
				SqlData.RunSql("RALDERIA","[dbo].[spLoadVehicleUpdateByLoadVehicleID]", m_htbUpdateParams, CommandType.StoredProcedure);
			}
			else {
				throw new Exception("LoadVehicleDA Update() procedure requires @LoadVehicleID which was not provided");
			}
		}
		private System.Data.DataSet Select() {
			// Only @LoadVehicleID is checked; every other key present in the select table is
			// passed along with it.
			if(m_htbSelectParams.ContainsKey("@LoadVehicleID")){
				return (System.Data.DataSet)SqlData.GetData("RALDERIA","[dbo].[spLoadVehicleSelect]", m_htbSelectParams,(int)Melsabex.RALDERIA.DA.ResultSetType.DataSet,CommandType.StoredProcedure,"tbLoadVehicle");
			}
			throw new Exception("LoadVehicleDA Select() procedure requires @LoadVehicleID which was not provided");
		}
		
		private int SelectByVINandTripNumber() {
			// Both keys must be present; the procedure's @RETURN_VALUE is taken as the matching
			// load-vehicle ID.
			if(m_htbSelectParams.ContainsKey("@VIN") && m_htbSelectParams.ContainsKey("@TripNumber")){
				return (int)SqlData.RunSql("RALDERIA", "[dbo].[spLoadVehicleFetchByVINandTripNumber]", m_htbSelectParams,CommandType.StoredProcedure)["@RETURN_VALUE"];
			}
			throw new Exception("LoadVehicleDA SelectByVINandTripNumber() procedure requires VIN and TripNumber which was not provided");
		}
		/// <summary>
		/// Clears the shared select table first, so parameters left over from earlier calls are not
		/// sent. It then asks the database for an arrival estimate from origin, destination,
		/// departure date and transport mode.
		/// </summary>
		public DateTime ComputeEstimatedArrivalTime(Melsabex.RALDERIA.EltaVik.BusinessEntity.LoadVehicle Properties, int intLoadTransportationModeID){
			m_htbSelectParams.Clear();
			m_htbSelectParams.Add("@OriginID", Properties.OriginLocationID);
			m_htbSelectParams.Add("@DestinationID", Properties.DestinationLocationID);
			m_htbSelectParams.Add("@DepartureDate", Properties.EstimatedDepartureDate);
			m_htbSelectParams.Add("@TransportationModeID", intLoadTransportationModeID);
			DataSet dstEstimate = (DataSet)SqlData.GetData("RALDERIA" ,"[dbo].[spLoadVehicleComputeEstimatedArrival]",m_htbSelectParams,(int)Melsabex.RALDERIA.DA.ResultSetType.DataSet,CommandType.StoredProcedure,"tbLoadVehicle");
            // With no dataset, table or row the result is DateTime.MinValue; otherwise the ETA
            // column of the first row is returned.
            if(dstEstimate != null && dstEstimate.Tables.Count > 0 && dstEstimate.Tables[0].Rows.Count > 0){
				return dstEstimate.Tables[0].Rows[0].ReplaceNull<DateTime>("ETA");
			}
			return DateTime.MinValue;
		}

		/// <summary>
		/// Looks up a load-vehicle ID from the event that began it, through a local parameter
		/// table.
		/// </summary>
		public int FindIDByBeginVehicleEventID(int intVehicleEventID){			
			Hashtable htb = new Hashtable();
			htb.Add("@BeginVehicleEventID", intVehicleEventID );
			return (int)SqlData.RunSql("RALDERIA", "[dbo].[spLoadVehicleIDSelectBYBeginVehicleEventID]", htb, CommandType.StoredProcedure)["@RETURN_VALUE"];
        }

        public int GetPreviousLoadDestinationID(int intVehicleID) {
            Hashtable htb = new Hashtable();
            htb.Add("@VehicleID", intVehicleID );
            return (int)SqlData.RunSql("RALDERIA", "[dbo].[spLoadVehicleSelectLastDestinationByVehicleID]", htb, CommandType.StoredProcedure)["@RETURN_VALUE"];
        }

		public string GetVesselBOLbyVehicleID(int intVehicleID)
		{
			Hashtable htb = new Hashtable();
			htb.Add("@VehicleID", intVehicleID );
			return (string)SqlData.RunSql("RALDERIA", "[dbo].[spVesselBOLGetbyVehicleID]", htb, CommandType.StoredProcedure)["@RETURNVALUE"];
		}

		public int GetCurrentLoadIDByVehicleID(int intVehicleID)
		{
			Hashtable htb = new Hashtable();
			htb.Add("@VehicleID", intVehicleID );
			return (int)SqlData.RunSql("RALDERIA", "[dbo].[spCurrentLoadIDByVehicleID]", htb, CommandType.StoredProcedure)["@RETURN_VALUE"];
		}
#endregion
	}
}

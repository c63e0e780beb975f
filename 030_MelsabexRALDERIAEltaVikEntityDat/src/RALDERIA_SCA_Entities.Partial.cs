/*
 * Exposes two database reporting procedures as typed methods on an object context, so callers can
 * pass nullable filter values and receive their result rows as entity-mapped objects. Each wrapper
 * turns each argument into an ObjectParameter, using a typed parameter with no value wherever the
 * caller supplied null. It then calls ExecuteFunction with the function-import name and the
 * parameters in a fixed order. No state is shared between the wrappers beyond the context itself,
 * so they may be called in any order once the context is constructed.
 */
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    using System;
    using System.Data.EntityClient;
    using System.Data.Objects;
    using Melsabex.RALDERIA.EltaVik.Entity;
    
    #region Available Context
	
	/// <summary>
	/// Context over the RALDERIA_SCA_Entities model, with a typed wrapper for each reporting
	/// procedure it imports. Lazy loading is switched on in every constructor, so navigation
	/// properties load on first access while the context is still open.
	/// </summary>
	public class RALDERIA_SCA_Entities : BaseContext
	{
		/// <summary>
		/// Passed as the connection-string argument to the base only by the parameterless
		/// constructor; the other constructors take their connection from the caller.
		/// </summary>
		public const string ConnectionString = "RALDERIA_SCA_Entities";
		/// <summary>
		/// Every constructor passes this as the default container name, so the function-import
		/// names used by ExecuteFunction below resolve against this container.
		/// </summary>
		public const string ContainerName = "RALDERIA_SCA_Entities";
		
		#region Constructors
		
		/// <summary>
		/// Uses the ConnectionString constant, so this constructor works only if the base can
		/// resolve that value to a connection.
		/// </summary>
		public RALDERIA_SCA_Entities()
			: base(ConnectionString, ContainerName)
		{
			this.ContextOptions.LazyLoadingEnabled = true;
		}
		
		/// <summary>
		/// The caller's string replaces ConnectionString, while the container name stays fixed.
		/// </summary>
		public RALDERIA_SCA_Entities(string connectionString)
			: base(connectionString, ContainerName)
		{
			this.ContextOptions.LazyLoadingEnabled = true;
		}
		
		/// <summary>
		/// The caller supplies an already built EntityConnection.
		/// </summary>
		public RALDERIA_SCA_Entities(EntityConnection connection)
			: base(connection, ContainerName)
		{
			this.ContextOptions.LazyLoadingEnabled = true;
		}
		
		#endregion
		
		#region Available Procedures
	
		#region SCA_spRPTStorageTransactions
	
		/// <summary>
		/// Nullable arguments map to database nulls rather than defaults; for example, locationID =
		/// 5 sends LocationID as 5, while locationID = null sends a typed Int32 parameter with no
		/// value.
		/// </summary>
		public ObjectResult<SCA_spRPTStorageTransactions_Result> SCA_spRPTStorageTransactions(Nullable<int> locationID, Nullable<int> customerID, Nullable<System.DateTime> departureDateRangeStart, Nullable<System.DateTime> departureDateRangeEnd, string dateMode)
		{
			ObjectParameter locationIDParameter;
			if (locationID.HasValue)
			{
				locationIDParameter = new ObjectParameter("LocationID", locationID);
			}
			else
			{
				// A parameter built from a type alone carries no value, which Entity Framework
				// sends as a database null; the type still has to match the import's parameter
				// type.
				locationIDParameter = new ObjectParameter("LocationID", typeof(int));
			}
	
			ObjectParameter customerIDParameter;
			if (customerID.HasValue)
			{
				customerIDParameter = new ObjectParameter("CustomerID", customerID);
			}
			else
			{
				customerIDParameter = new ObjectParameter("CustomerID", typeof(int));
			}
	
			ObjectParameter departureDateRangeStartParameter;
			if (departureDateRangeStart.HasValue)
			{
				departureDateRangeStartParameter = new ObjectParameter("DepartureDateRangeStart", departureDateRangeStart);
			}
			else
			{
				departureDateRangeStartParameter = new ObjectParameter("DepartureDateRangeStart", typeof(System.DateTime));
			}
	
			ObjectParameter departureDateRangeEndParameter;
			if (departureDateRangeEnd.HasValue)
			{
				departureDateRangeEndParameter = new ObjectParameter("DepartureDateRangeEnd", departureDateRangeEnd);
			}
			else
			{
				departureDateRangeEndParameter = new ObjectParameter("DepartureDateRangeEnd", typeof(System.DateTime));
			}
	
			ObjectParameter dateModeParameter;
			// Strings have no HasValue, so null is tested directly; an empty string is not null
			// and is passed through as a value.
			if (dateMode != null)
			{
				dateModeParameter = new ObjectParameter("DateMode", dateMode);
			}
			else
			{
				dateModeParameter = new ObjectParameter("DateMode", typeof(string));
			}
	        
			// The parameter names used above must match the function import's parameter names; the
			// returned ObjectResult streams from the database and can be enumerated only once, and
			// only while the context is open.
			return this.ExecuteFunction<SCA_spRPTStorageTransactions_Result>("SCA_spRPTStorageTransactions", locationIDParameter, customerIDParameter, departureDateRangeStartParameter, departureDateRangeEndParameter, dateModeParameter);
		}
		
		#endregion
		
		#region SCA_spRPTAPLLBillableTransportationTransaction
	
		/// <summary>
		/// Same pattern as the storage report, with nine filters; a null customerID, location or
		/// date is sent as a database null, and the shown code does not check that the start date
		/// precedes the end date.
		/// </summary>
		public ObjectResult<SCA_spRPTAPLLBillableTransportationTransaction_Result> SCA_spRPTAPLLBillableTransportationTransaction(Nullable<int> customerID, Nullable<int> originLocationID, Nullable<int> destinationLocationID, Nullable<System.DateTime> dateRangeStart, Nullable<System.DateTime> dateRangeEnd, string transactionType, string dateMode, Nullable<bool> andTripComplete, Nullable<bool> andPOD)
		{
			ObjectParameter customerIDParameter;
			if (customerID.HasValue)
			{
				customerIDParameter = new ObjectParameter("CustomerID", customerID);
			}
			else
			{
				customerIDParameter = new ObjectParameter("CustomerID", typeof(int));
			}
	
			ObjectParameter originLocationIDParameter;
			if (originLocationID.HasValue)
			{
				originLocationIDParameter = new ObjectParameter("OriginLocationID", originLocationID);
			}
			else
			{
				originLocationIDParameter = new ObjectParameter("OriginLocationID", typeof(int));
			}
	
			ObjectParameter destinationLocationIDParameter;
			if (destinationLocationID.HasValue)
			{
				destinationLocationIDParameter = new ObjectParameter("DestinationLocationID", destinationLocationID);
			}
			else
			{
				destinationLocationIDParameter = new ObjectParameter("DestinationLocationID", typeof(int));
			}
	
			ObjectParameter dateRangeStartParameter;
			if (dateRangeStart.HasValue)
			{
				dateRangeStartParameter = new ObjectParameter("DateRangeStart", dateRangeStart);
			}
			else
			{
				dateRangeStartParameter = new ObjectParameter("DateRangeStart", typeof(System.DateTime));
			}
	
			ObjectParameter dateRangeEndParameter;
			if (dateRangeEnd.HasValue)
			{
				dateRangeEndParameter = new ObjectParameter("DateRangeEnd", dateRangeEnd);
			}
			else
			{
				dateRangeEndParameter = new ObjectParameter("DateRangeEnd", typeof(System.DateTime));
			}
	
			ObjectParameter transactionTypeParameter;
			if (transactionType != null)
			{
				transactionTypeParameter = new ObjectParameter("TransactionType", transactionType);
			}
			else
			{
				transactionTypeParameter = new ObjectParameter("TransactionType", typeof(string));
			}
	
			ObjectParameter dateModeParameter;
			if (dateMode != null)
			{
				dateModeParameter = new ObjectParameter("DateMode", dateMode);
			}
			else
			{
				dateModeParameter = new ObjectParameter("DateMode", typeof(string));
			}
	
			// Only a null andTripComplete is sent as a database null; false is a real value and is
			// passed through as false.
			ObjectParameter andTripCompleteParameter;
			if (andTripComplete.HasValue)
			{
				andTripCompleteParameter = new ObjectParameter("AndTripComplete", andTripComplete);
			}
			else
			{
				andTripCompleteParameter = new ObjectParameter("AndTripComplete", typeof(bool));
			}
	
			ObjectParameter andPODParameter;
			if (andPOD.HasValue)
			{
				andPODParameter = new ObjectParameter("AndPOD", andPOD);
			}
			else
			{
				andPODParameter = new ObjectParameter("AndPOD", typeof(bool));
			}
	        
			// The order here follows the method signature, and each parameter carries the name of
			// the import parameter it fills.
			return this.ExecuteFunction<SCA_spRPTAPLLBillableTransportationTransaction_Result>("SCA_spRPTAPLLBillableTransportationTransaction", customerIDParameter, originLocationIDParameter, destinationLocationIDParameter, dateRangeStartParameter, dateRangeEndParameter, transactionTypeParameter, dateModeParameter, andTripCompleteParameter, andPODParameter);
		}
		
		#endregion
		
		#endregion
	}
	
	#endregion
}

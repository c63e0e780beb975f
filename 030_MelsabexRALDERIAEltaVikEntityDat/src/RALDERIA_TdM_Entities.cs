/*
 * Wraps a set of database stored procedures, imported as functions of an Entity Framework object
 * context, in typed C# methods covering vehicle routes, vehicle inventory, invoices and customs
 * records. Each constructor passes a connection (the ConnectionString constant, a caller's string
 * or a ready EntityConnection) and the fixed ContainerName to BaseContext, then turns lazy loading
 * on. Every import method follows one pattern: it turns each argument into an ObjectParameter,
 * using a typed parameter with no value when the argument is null, then calls ExecuteFunction with
 * the import's name. The result comes back as an ObjectResult of result rows or of nullable
 * scalars. The methods share nothing but the context itself, and this class enforces no order
 * among them.
 */
using System;
using System.Data.EntityClient;
using System.Data.Objects;
using System.Data.Objects.DataClasses;
using Melsabex.RALDERIA.EltaVik.Entity;

namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
	/// <summary>
	/// The context type that the rest of the program uses to reach these procedures. The base
	/// constructor receives the connection and the container name, and the ContextOptions each
	/// constructor changes are inherited.
	/// </summary>
	public class RALDERIA_TdM_Entities : BaseContext
	{
		
		/// <summary>
		/// Used as the connection argument only by the parameterless constructor. It holds the same
		/// text as ContainerName, but the two are separate constants, so changing one leaves the
		/// other as it is.
		/// </summary>
		public const string ConnectionString = "RALDERIA_TdM_Entities";
        /// <summary>
        /// Every constructor passes this name to BaseContext, so all three overloads build a
        /// context over the same container. The import names given to ExecuteFunction below must
        /// exist in that model, or the calls cannot be resolved.
        /// </summary>
        public const string ContainerName = "RALDERIA_TdM_Entities";

        #region Constructors
        /// <summary>
        /// Uses the ConnectionString constant as the connection argument. Callers that need a
        /// different database should use one of the other overloads, because this one offers no way
        /// to change it.
        /// </summary>
        public RALDERIA_TdM_Entities()
            : base(RALDERIA_TdM_Entities.ConnectionString, RALDERIA_TdM_Entities.ContainerName)
        {
            // The flag is set after the base constructor has run, and each overload repeats this
            // line. A new constructor without it would produce contexts that, unlike the others,
            // do not load related entities when they are first accessed.
            this.ContextOptions.LazyLoadingEnabled = true;
        }

        /// <summary>
        /// Takes a caller's connection string in place of the constant but keeps the same container
        /// name. The string must therefore lead to a model that declares all the function imports
        /// this class calls by name.
        /// </summary>
        public RALDERIA_TdM_Entities(string connectionString)
            : base(connectionString, RALDERIA_TdM_Entities.ContainerName)
        {
            this.ContextOptions.LazyLoadingEnabled = true;
        }

        /// <summary>
        /// Builds the context over an EntityConnection the caller has already created, still naming
        /// the same container so that the imports resolve exactly as they do in the other
        /// overloads.
        /// </summary>
        public RALDERIA_TdM_Entities(EntityConnection connection)
            : base(connection, RALDERIA_TdM_Entities.ContainerName)
        {
            // Keeps this overload consistent with the two above, so no construction path leaves
            // lazy loading in a different state.
            this.ContextOptions.LazyLoadingEnabled = true;
        }
        #endregion
        #region Function Imports

        /// <summary>
        /// Runs a parameterless import and returns its rows as tdm_spVehicleRouteGetUnsent_Result
        /// objects. An ObjectResult can be enumerated only once, so a caller that needs the rows
        /// twice should copy them into a list first.
        /// </summary>
        public ObjectResult<tdm_spVehicleRouteGetUnsent_Result> tdm_spVehicleRouteGetUnsent()
        {
            return base.ExecuteFunction<tdm_spVehicleRouteGetUnsent_Result>("tdm_spVehicleRouteGetUnsent");
        }

        /// <summary>
        /// Sends four nullable inputs to the insert import and returns its output as rows of
        /// nullable ints. For example, (42, null, 7, true) sends vehicleID = 42, routeID as an
        /// int-typed NULL, vehicleEventID = 7 and Active = true.
        /// </summary>
        public ObjectResult<Nullable<int>> tdm_spVehicleRouteInsert(Nullable<int> vehicleID, Nullable<int> routeID, Nullable<int> vehicleEventID, Nullable<bool> active)
        {
            ObjectParameter vehicleIDParameter;
            // When a value is present it is passed as the parameter's value. When it is not, the
            // typeof overload creates a parameter that has a type but no value, so the procedure
            // still receives it, as NULL.
            if (vehicleID.HasValue)
            {
                vehicleIDParameter = new ObjectParameter("vehicleID", vehicleID);
            }
            else
            {
                // The type overload keeps the parameter declared as int even though no value is
                // supplied.
                vehicleIDParameter = new ObjectParameter("vehicleID", typeof(int));
            }

            ObjectParameter routeIDParameter;
            if (routeID.HasValue)
            {
                routeIDParameter = new ObjectParameter("routeID", routeID);
            }
            else
            {
                routeIDParameter = new ObjectParameter("routeID", typeof(int));
            }

            ObjectParameter vehicleEventIDParameter;
            if (vehicleEventID.HasValue)
            {
                vehicleEventIDParameter = new ObjectParameter("vehicleEventID", vehicleEventID);
            }
            else
            {
                vehicleEventIDParameter = new ObjectParameter("vehicleEventID", typeof(int));
            }

            ObjectParameter activeParameter;
            if (active.HasValue)
            {
                // This name is capitalised while the other three here are not. The names must
                // match the parameters the import declares, so each spelling has to be kept
                // exactly as it is.
                activeParameter = new ObjectParameter("Active", active);
            }
            else
            {
                activeParameter = new ObjectParameter("Active", typeof(bool));
            }

            // The string is the name of the function import, not of a table. Renaming the import
            // in the model means this literal has to change with it.
            return base.ExecuteFunction<Nullable<int>>("tdm_spVehicleRouteInsert", vehicleIDParameter, routeIDParameter, vehicleEventIDParameter, activeParameter);
        }

        /// <summary>
        /// Returns route rows for an origin and a dealer location. Either argument may be null and
        /// is then sent as an int-typed NULL, which leaves it to the procedure to decide what a
        /// missing filter means.
        /// </summary>
        public ObjectResult<tdm_spRouteSelectByOriginIDandDealerLocation_Result> tdm_spRouteSelectByOriginIDandDealerLocation(Nullable<int> originID, Nullable<int> dealerLocation)
        {
            ObjectParameter originIDParameter;
            if (originID.HasValue)
            {
                originIDParameter = new ObjectParameter("OriginID", originID);
            }
            else
            {
                originIDParameter = new ObjectParameter("OriginID", typeof(int));
            }

            ObjectParameter dealerLocationParameter;
            if (dealerLocation.HasValue)
            {
                dealerLocationParameter = new ObjectParameter("DealerLocation", dealerLocation);
            }
            else
            {
                dealerLocationParameter = new ObjectParameter("DealerLocation", typeof(int));
            }

            return base.ExecuteFunction<tdm_spRouteSelectByOriginIDandDealerLocation_Result>("tdm_spRouteSelectByOriginIDandDealerLocation", originIDParameter, dealerLocationParameter);
        }

        /// <summary>
        /// Takes the same origin input as the method above but keys on a dealer ID, and returns
        /// only nullable int values instead of full result rows. An empty result simply gives the
        /// caller nothing to read.
        /// </summary>
        public ObjectResult<Nullable<int>> tdm_spRouteIDSelectByOriginIDandDealerID(Nullable<int> originID, Nullable<int> dealerID)
        {
            ObjectParameter originIDParameter;
            if (originID.HasValue)
            {
                originIDParameter = new ObjectParameter("OriginID", originID);
            }
            else
            {
                originIDParameter = new ObjectParameter("OriginID", typeof(int));
            }

            ObjectParameter dealerIDParameter;
            if (dealerID.HasValue)
            {
                dealerIDParameter = new ObjectParameter("DealerID", dealerID);
            }
            else
            {
                dealerIDParameter = new ObjectParameter("DealerID", typeof(int));
            }

            return base.ExecuteFunction<Nullable<int>>("tdm_spRouteIDSelectByOriginIDandDealerID", originIDParameter, dealerIDParameter);
        }

        /// <summary>
        /// Both lists travel as single strings. This method does not split, join or check them, so
        /// their format is whatever the procedure expects. A null list becomes a string-typed NULL,
        /// while any non-null string, even an empty one, is sent as given.
        /// </summary>
        public ObjectResult<spVehicleRouteFetchByVINList_Result> spVehicleRouteFetchByVINList(string vinList, string uRNList)
        {
            ObjectParameter vinListParameter;
            if (vinList != null)
            {
                vinListParameter = new ObjectParameter("VinList", vinList);
            }
            else
            {
                vinListParameter = new ObjectParameter("VinList", typeof(string));
            }

            ObjectParameter uRNListParameter;
            if (uRNList != null)
            {
                uRNListParameter = new ObjectParameter("URNList", uRNList);
            }
            else
            {
                uRNListParameter = new ObjectParameter("URNList", typeof(string));
            }

            return base.ExecuteFunction<spVehicleRouteFetchByVINList_Result>("spVehicleRouteFetchByVINList", vinListParameter, uRNListParameter);
        }

        /// <summary>
        /// Returns the procedure's result rows for one vehicle. A null vehicleId is still sent to
        /// the procedure, as an int-typed NULL, rather than being rejected here.
        /// </summary>
        public ObjectResult<spRoutesAvailableChangeByVehicleId_Result> spRoutesAvailableChangeByVehicleId(Nullable<int> vehicleId)
        {
            ObjectParameter vehicleIdParameter;
            if (vehicleId.HasValue)
            {
                vehicleIdParameter = new ObjectParameter("VehicleId", vehicleId);
            }
            else
            {
                vehicleIdParameter = new ObjectParameter("VehicleId", typeof(int));
            }

            return base.ExecuteFunction<spRoutesAvailableChangeByVehicleId_Result>("spRoutesAvailableChangeByVehicleId", vehicleIdParameter);
        }

        /// <summary>
        /// Calls the import named with the tdm_ prefix but materialises its rows as
        /// spVehicleRouteFindOrphans_Result, whose name lacks that prefix. The import is found by
        /// the string, while the row type comes from the generic argument, so the two are kept in
        /// step separately.
        /// </summary>
        public ObjectResult<spVehicleRouteFindOrphans_Result> tdm_spVehicleRouteFindOrphans()
        {
            return base.ExecuteFunction<spVehicleRouteFindOrphans_Result>("tdm_spVehicleRouteFindOrphans");
        }

        /// <summary>
        /// Sends a single vehicle-route ID and returns the procedure's output as rows of nullable
        /// ints. A null ID is sent as an int-typed NULL.
        /// </summary>
        public ObjectResult<Nullable<int>> tdm_spVehicleRouteDeactivateByVehicleRouteID(Nullable<int> vehicleRouteID)
        {
            ObjectParameter vehicleRouteIDParameter;
            if (vehicleRouteID.HasValue)
            {
                vehicleRouteIDParameter = new ObjectParameter("VehicleRouteID", vehicleRouteID);
            }
            else
            {
                vehicleRouteIDParameter = new ObjectParameter("VehicleRouteID", typeof(int));
            }

            return base.ExecuteFunction<Nullable<int>>("tdm_spVehicleRouteDeactivateByVehicleRouteID", vehicleRouteIDParameter);
        }

        /// <summary>
        /// Three int inputs for vehicle, route and vehicle event. These parameters use "Id" casing
        /// where tdm_spVehicleRouteInsert uses "ID", and each has to match the import it is sent
        /// to.
        /// </summary>
        public ObjectResult<Nullable<int>> spVehicleRouteChangeRoute(Nullable<int> vehicleId, Nullable<int> routeId, Nullable<int> vehicleEventId)
        {
            ObjectParameter vehicleIdParameter;
            if (vehicleId.HasValue)
            {
                vehicleIdParameter = new ObjectParameter("VehicleId", vehicleId);
            }
            else
            {
                vehicleIdParameter = new ObjectParameter("VehicleId", typeof(int));
            }

            ObjectParameter routeIdParameter;
            if (routeId.HasValue)
            {
                routeIdParameter = new ObjectParameter("RouteId", routeId);
            }
            else
            {
                routeIdParameter = new ObjectParameter("RouteId", typeof(int));
            }

            ObjectParameter vehicleEventIdParameter;
            if (vehicleEventId.HasValue)
            {
                vehicleEventIdParameter = new ObjectParameter("VehicleEventId", vehicleEventId);
            }
            else
            {
                vehicleEventIdParameter = new ObjectParameter("VehicleEventId", typeof(int));
            }

            return base.ExecuteFunction<Nullable<int>>("spVehicleRouteChangeRoute", vehicleIdParameter, routeIdParameter, vehicleEventIdParameter);
        }

        /// <summary>
        /// Mixes one string filter with two int filters. Each input is checked in the way its type
        /// requires: HasValue for the nullable ints and a comparison with null for the string.
        /// </summary>
        public ObjectResult<spVehicleRouteFetchRouteForBulkUpdate_Result> spVehicleRouteFetchRouteForBulkUpdate(string vIN, Nullable<int> firstLegTransModeId, Nullable<int> distTransModeId)
        {
            ObjectParameter vINParameter;
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }

            ObjectParameter firstLegTransModeIdParameter;
            if (firstLegTransModeId.HasValue)
            {
                firstLegTransModeIdParameter = new ObjectParameter("FirstLegTransModeId", firstLegTransModeId);
            }
            else
            {
                firstLegTransModeIdParameter = new ObjectParameter("FirstLegTransModeId", typeof(int));
            }

            ObjectParameter distTransModeIdParameter;
            if (distTransModeId.HasValue)
            {
                distTransModeIdParameter = new ObjectParameter("DistTransModeId", distTransModeId);
            }
            else
            {
                distTransModeIdParameter = new ObjectParameter("DistTransModeId", typeof(int));
            }

            return base.ExecuteFunction<spVehicleRouteFetchRouteForBulkUpdate_Result>("spVehicleRouteFetchRouteForBulkUpdate", vINParameter, firstLegTransModeIdParameter, distTransModeIdParameter);
        }

        /// <summary>
        /// The widest call in this class: nine inputs, made up of one nullable int, one nullable
        /// decimal and seven strings. Each is converted on its own, so any subset may be null. A
        /// missing Pricing is sent as a decimal-typed NULL, not as zero.
        /// </summary>
        public ObjectResult<Nullable<int>> tdm_spVehicleInventoryInsert(Nullable<int> vehicleID, string unitID, string uRN, string sON, Nullable<decimal> pricing, string distributorCode, string katashiki, string category, string status)
        {
            ObjectParameter vehicleIDParameter;
            if (vehicleID.HasValue)
            {
                vehicleIDParameter = new ObjectParameter("vehicleID", vehicleID);
            }
            else
            {
                vehicleIDParameter = new ObjectParameter("vehicleID", typeof(int));
            }

            ObjectParameter unitIDParameter;
            if (unitID != null)
            {
                unitIDParameter = new ObjectParameter("UnitID", unitID);
            }
            else
            {
                unitIDParameter = new ObjectParameter("UnitID", typeof(string));
            }

            ObjectParameter uRNParameter;
            if (uRN != null)
            {
                uRNParameter = new ObjectParameter("URN", uRN);
            }
            else
            {
                uRNParameter = new ObjectParameter("URN", typeof(string));
            }

            ObjectParameter sONParameter;
            if (sON != null)
            {
                sONParameter = new ObjectParameter("SON", sON);
            }
            else
            {
                sONParameter = new ObjectParameter("SON", typeof(string));
            }

            ObjectParameter pricingParameter;
            if (pricing.HasValue)
            {
                pricingParameter = new ObjectParameter("Pricing", pricing);
            }
            else
            {
                // typeof(decimal) keeps the parameter's type as decimal even when no price is
                // supplied.
                pricingParameter = new ObjectParameter("Pricing", typeof(decimal));
            }

            ObjectParameter distributorCodeParameter;
            if (distributorCode != null)
            {
                distributorCodeParameter = new ObjectParameter("DistributorCode", distributorCode);
            }
            else
            {
                distributorCodeParameter = new ObjectParameter("DistributorCode", typeof(string));
            }

            ObjectParameter katashikiParameter;
            if (katashiki != null)
            {
                katashikiParameter = new ObjectParameter("Katashiki", katashiki);
            }
            else
            {
                katashikiParameter = new ObjectParameter("Katashiki", typeof(string));
            }

            ObjectParameter categoryParameter;
            if (category != null)
            {
                categoryParameter = new ObjectParameter("Category", category);
            }
            else
            {
                categoryParameter = new ObjectParameter("Category", typeof(string));
            }

            ObjectParameter statusParameter;
            if (status != null)
            {
                statusParameter = new ObjectParameter("Status", status);
            }
            else
            {
                statusParameter = new ObjectParameter("Status", typeof(string));
            }

            // The parameters appear here in the same order as the method's own arguments. Adding
            // an input means adding both its null-check block and its entry in this list.
            return base.ExecuteFunction<Nullable<int>>("tdm_spVehicleInventoryInsert", vehicleIDParameter, unitIDParameter, uRNParameter, sONParameter, pricingParameter, distributorCodeParameter, katashikiParameter, categoryParameter, statusParameter);
        }

        /// <summary>
        /// Looks up a nullable int by URN. A null URN is sent as a string-typed NULL, and an empty
        /// result gives the caller no value to read.
        /// </summary>
        public ObjectResult<Nullable<int>> tdm_spVehicleInventoryVehicleIDFetchByURN(string uRN)
        {
            ObjectParameter uRNParameter;
            if (uRN != null)
            {
                uRNParameter = new ObjectParameter("URN", uRN);
            }
            else
            {
                uRNParameter = new ObjectParameter("URN", typeof(string));
            }

            return base.ExecuteFunction<Nullable<int>>("tdm_spVehicleInventoryVehicleIDFetchByURN", uRNParameter);
        }

        /// <summary>
        /// A parameterless fetch of detail rows. Like every ObjectResult in this class, the result
        /// can be read only once.
        /// </summary>
        public ObjectResult<tdm_spFetchUnstagedVINLevelRouteDetail_Result> tdm_spFetchUnstagedVINLevelRouteDetail()
        {
            return base.ExecuteFunction<tdm_spFetchUnstagedVINLevelRouteDetail_Result>("tdm_spFetchUnstagedVINLevelRouteDetail");
        }

        /// <summary>
        /// Sends a date and a vehicle-route ID. A null date is sent as a DateTime-typed NULL rather
        /// than as DateTime.MinValue, so the procedure can tell "no date" apart from a real one.
        /// </summary>
        public ObjectResult<Nullable<int>> tdm_spVINLevelRouteDetailUpdateEDISent(Nullable<global::System.DateTime> date, Nullable<int> vehicleRouteID)
        {
            ObjectParameter dateParameter;
            if (date.HasValue)
            {
                // The lowercase "date" and "vehicleRouteID" names follow this import's declaration
                // and must not be brought into line with the other methods.
                dateParameter = new ObjectParameter("date", date);
            }
            else
            {
                dateParameter = new ObjectParameter("date", typeof(global::System.DateTime));
            }

            ObjectParameter vehicleRouteIDParameter;
            if (vehicleRouteID.HasValue)
            {
                vehicleRouteIDParameter = new ObjectParameter("vehicleRouteID", vehicleRouteID);
            }
            else
            {
                vehicleRouteIDParameter = new ObjectParameter("vehicleRouteID", typeof(int));
            }

            return base.ExecuteFunction<Nullable<int>>("tdm_spVINLevelRouteDetailUpdateEDISent", dateParameter, vehicleRouteIDParameter);
        }

        /// <summary>
        /// A parameterless fetch that returns the procedure's rows as
        /// tdm_spVehicleInventorySelectMissingInvoiceRail_Result objects.
        /// </summary>
        public ObjectResult<tdm_spVehicleInventorySelectMissingInvoiceRail_Result> tdm_spVehicleInventorySelectMissingInvoiceRail()
        {
            return base.ExecuteFunction<tdm_spVehicleInventorySelectMissingInvoiceRail_Result>("tdm_spVehicleInventorySelectMissingInvoiceRail");
        }

        /// <summary>
        /// Fetches inventory rows by URN. It has the same input handling as
        /// tdm_spVehicleInventorySelectByURN further down but calls a different import with a
        /// different row type.
        /// </summary>
        public ObjectResult<spVehicleInventoryFetchByURN_Result> spVehicleInventoryFetchByURN(string uRN)
        {
            ObjectParameter uRNParameter;
            if (uRN != null)
            {
                uRNParameter = new ObjectParameter("URN", uRN);
            }
            else
            {
                uRNParameter = new ObjectParameter("URN", typeof(string));
            }

            return base.ExecuteFunction<spVehicleInventoryFetchByURN_Result>("spVehicleInventoryFetchByURN", uRNParameter);
        }

        /// <summary>
        /// Fetches the procedure's route rows for one vehicle ID. A null ID is sent as an int-typed
        /// NULL.
        /// </summary>
        public ObjectResult<tdm_spVehiclePrimaryRouteFetchByVehicleID_Result> tdm_spVehiclePrimaryRouteFetchByVehicleID(Nullable<int> vehicleID)
        {
            ObjectParameter vehicleIDParameter;
            if (vehicleID.HasValue)
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", vehicleID);
            }
            else
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", typeof(int));
            }

            return base.ExecuteFunction<tdm_spVehiclePrimaryRouteFetchByVehicleID_Result>("tdm_spVehiclePrimaryRouteFetchByVehicleID", vehicleIDParameter);
        }

        /// <summary>
        /// Four inputs, two of them dates or numbers the caller must provide. The invoice number
        /// comes from the caller; nothing in this class links this insert to
        /// tdm_spInvoiceSelectNextInvoiceNumber.
        /// </summary>
        public ObjectResult<Nullable<int>> tdm_spInvoiceInsert(Nullable<int> loadID, Nullable<int> vesselVoyageID, Nullable<int> invoiceNumber, Nullable<global::System.DateTime> invoiceDate)
        {
            ObjectParameter loadIDParameter;
            if (loadID.HasValue)
            {
                loadIDParameter = new ObjectParameter("LoadID", loadID);
            }
            else
            {
                loadIDParameter = new ObjectParameter("LoadID", typeof(int));
            }

            ObjectParameter vesselVoyageIDParameter;
            if (vesselVoyageID.HasValue)
            {
                vesselVoyageIDParameter = new ObjectParameter("VesselVoyageID", vesselVoyageID);
            }
            else
            {
                vesselVoyageIDParameter = new ObjectParameter("VesselVoyageID", typeof(int));
            }

            ObjectParameter invoiceNumberParameter;
            if (invoiceNumber.HasValue)
            {
                invoiceNumberParameter = new ObjectParameter("InvoiceNumber", invoiceNumber);
            }
            else
            {
                invoiceNumberParameter = new ObjectParameter("InvoiceNumber", typeof(int));
            }

            ObjectParameter invoiceDateParameter;
            if (invoiceDate.HasValue)
            {
                invoiceDateParameter = new ObjectParameter("InvoiceDate", invoiceDate);
            }
            else
            {
                // A null invoice date is sent as a DateTime-typed NULL, in the same way as the
                // other DateTime inputs in this class.
                invoiceDateParameter = new ObjectParameter("InvoiceDate", typeof(global::System.DateTime));
            }

            return base.ExecuteFunction<Nullable<int>>("tdm_spInvoiceInsert", loadIDParameter, vesselVoyageIDParameter, invoiceNumberParameter, invoiceDateParameter);
        }

        /// <summary>
        /// A parameterless scalar read. This class keeps no state between calls, so each call
        /// returns whatever the procedure gives at that moment, and nothing here holds or reserves
        /// that value.
        /// </summary>
        public ObjectResult<Nullable<int>> tdm_spInvoiceSelectNextInvoiceNumber()
        {
            return base.ExecuteFunction<Nullable<int>>("tdm_spInvoiceSelectNextInvoiceNumber");
        }

        /// <summary>
        /// Sends invoice, inventory and vehicle IDs to the insert import. Each ID may be null
        /// independently and is then sent as an int-typed NULL.
        /// </summary>
        public ObjectResult<Nullable<int>> tdm_spInvoiceVehicleInsert(Nullable<int> invoiceID, Nullable<int> vehicleInventoryID, Nullable<int> vehicleID)
        {
            ObjectParameter invoiceIDParameter;
            if (invoiceID.HasValue)
            {
                invoiceIDParameter = new ObjectParameter("InvoiceID", invoiceID);
            }
            else
            {
                invoiceIDParameter = new ObjectParameter("InvoiceID", typeof(int));
            }

            ObjectParameter vehicleInventoryIDParameter;
            if (vehicleInventoryID.HasValue)
            {
                vehicleInventoryIDParameter = new ObjectParameter("VehicleInventoryID", vehicleInventoryID);
            }
            else
            {
                vehicleInventoryIDParameter = new ObjectParameter("VehicleInventoryID", typeof(int));
            }

            ObjectParameter vehicleIDParameter;
            if (vehicleID.HasValue)
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", vehicleID);
            }
            else
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", typeof(int));
            }

            return base.ExecuteFunction<Nullable<int>>("tdm_spInvoiceVehicleInsert", invoiceIDParameter, vehicleInventoryIDParameter, vehicleIDParameter);
        }

        /// <summary>
        /// Returns the procedure's count output for one invoice as rows of nullable ints. The
        /// caller reads the first element to get the count.
        /// </summary>
        public ObjectResult<Nullable<int>> tdm_spInvoiceSelectVehicleCount(Nullable<int> invoiceID)
        {
            ObjectParameter invoiceIDParameter;
            if (invoiceID.HasValue)
            {
                invoiceIDParameter = new ObjectParameter("InvoiceID", invoiceID);
            }
            else
            {
                invoiceIDParameter = new ObjectParameter("InvoiceID", typeof(int));
            }

            return base.ExecuteFunction<Nullable<int>>("tdm_spInvoiceSelectVehicleCount", invoiceIDParameter);
        }

        /// <summary>
        /// A parameterless fetch that returns the procedure's rows as
        /// tdm_spInvoiceSelectUnsentRail_Result objects.
        /// </summary>
        public ObjectResult<tdm_spInvoiceSelectUnsentRail_Result> tdm_spInvoiceSelectUnsentRail()
        {
            return base.ExecuteFunction<tdm_spInvoiceSelectUnsentRail_Result>("tdm_spInvoiceSelectUnsentRail");
        }

        /// <summary>
        /// Sends a single invoice ID and returns the procedure's scalar output. It follows the same
        /// one-parameter pattern as tdm_spInvoiceUpdateEDIDateSent.
        /// </summary>
        public ObjectResult<Nullable<int>> tdm_spInvoiceUpdateReleaseEDI(Nullable<int> invoiceID)
        {
            ObjectParameter invoiceIDParameter;
            if (invoiceID.HasValue)
            {
                invoiceIDParameter = new ObjectParameter("InvoiceID", invoiceID);
            }
            else
            {
                invoiceIDParameter = new ObjectParameter("InvoiceID", typeof(int));
            }

            return base.ExecuteFunction<Nullable<int>>("tdm_spInvoiceUpdateReleaseEDI", invoiceIDParameter);
        }

        /// <summary>
        /// Returns nullable int rows for one load ID, which a caller can enumerate once to collect
        /// every value the procedure gives back.
        /// </summary>
        public ObjectResult<Nullable<int>> tdm_spInvoiceSelectUnsentByLoadID(Nullable<int> loadID)
        {
            ObjectParameter loadIDParameter;
            if (loadID.HasValue)
            {
                loadIDParameter = new ObjectParameter("LoadID", loadID);
            }
            else
            {
                loadIDParameter = new ObjectParameter("LoadID", typeof(int));
            }

            return base.ExecuteFunction<Nullable<int>>("tdm_spInvoiceSelectUnsentByLoadID", loadIDParameter);
        }

        /// <summary>
        /// Does the same as the method above but filters by vessel voyage ID instead of load ID.
        /// </summary>
        public ObjectResult<Nullable<int>> tdm_spInvoiceSelectUnsentByVesselVoyageID(Nullable<int> vesselVoyageID)
        {
            ObjectParameter vesselVoyageIDParameter;
            if (vesselVoyageID.HasValue)
            {
                vesselVoyageIDParameter = new ObjectParameter("VesselVoyageID", vesselVoyageID);
            }
            else
            {
                vesselVoyageIDParameter = new ObjectParameter("VesselVoyageID", typeof(int));
            }

            return base.ExecuteFunction<Nullable<int>>("tdm_spInvoiceSelectUnsentByVesselVoyageID", vesselVoyageIDParameter);
        }

        /// <summary>
        /// A parameterless fetch whose rows are materialised as
        /// tdm_spInvoiceSelectUnsentRailReadyForExport_Result.
        /// </summary>
        public ObjectResult<tdm_spInvoiceSelectUnsentRailReadyForExport_Result> tdm_spInvoiceSelectUnsentRailReadyForExport()
        {
            return base.ExecuteFunction<tdm_spInvoiceSelectUnsentRailReadyForExport_Result>("tdm_spInvoiceSelectUnsentRailReadyForExport");
        }

        /// <summary>
        /// A parameterless fetch. It mirrors tdm_spVehicleInventorySelectMissingInvoiceRail but
        /// calls its own import and uses its own row type.
        /// </summary>
        public ObjectResult<tdm_spVehicleInventorySelectMissingInvoiceVessel_Result> tdm_spVehicleInventorySelectMissingInvoiceVessel()
        {
            return base.ExecuteFunction<tdm_spVehicleInventorySelectMissingInvoiceVessel_Result>("tdm_spVehicleInventorySelectMissingInvoiceVessel");
        }

        /// <summary>
        /// A parameterless fetch whose rows are materialised as
        /// tdm_spInvoiceSelectUnsentVessel_Result.
        /// </summary>
        public ObjectResult<tdm_spInvoiceSelectUnsentVessel_Result> tdm_spInvoiceSelectUnsentVessel()
        {
            return base.ExecuteFunction<tdm_spInvoiceSelectUnsentVessel_Result>("tdm_spInvoiceSelectUnsentVessel");
        }

        /// <summary>
        /// A parameterless fetch whose rows are materialised as
        /// tdm_spInvoiceSelectUnsentVesselReadyForExport_Result.
        /// </summary>
        public ObjectResult<tdm_spInvoiceSelectUnsentVesselReadyForExport_Result> tdm_spInvoiceSelectUnsentVesselReadyForExport()
        {
            return base.ExecuteFunction<tdm_spInvoiceSelectUnsentVesselReadyForExport_Result>("tdm_spInvoiceSelectUnsentVesselReadyForExport");
        }

        /// <summary>
        /// Sends one invoice ID. A null ID is still sent, as an int-typed NULL, and the outcome is
        /// left to the procedure.
        /// </summary>
        public ObjectResult<Nullable<int>> tdm_spInvoiceUpdateEDIDateSent(Nullable<int> invoiceID)
        {
            ObjectParameter invoiceIDParameter;
            if (invoiceID.HasValue)
            {
                invoiceIDParameter = new ObjectParameter("InvoiceID", invoiceID);
            }
            else
            {
                invoiceIDParameter = new ObjectParameter("InvoiceID", typeof(int));
            }

            return base.ExecuteFunction<Nullable<int>>("tdm_spInvoiceUpdateEDIDateSent", invoiceIDParameter);
        }

        /// <summary>
        /// Returns inventory rows for a URN as tdm_spVehicleInventorySelectByURN_Result objects.
        /// </summary>
        public ObjectResult<tdm_spVehicleInventorySelectByURN_Result> tdm_spVehicleInventorySelectByURN(string uRN)
        {
            ObjectParameter uRNParameter;
            if (uRN != null)
            {
                uRNParameter = new ObjectParameter("URN", uRN);
            }
            else
            {
                uRNParameter = new ObjectParameter("URN", typeof(string));
            }

            return base.ExecuteFunction<tdm_spVehicleInventorySelectByURN_Result>("tdm_spVehicleInventorySelectByURN", uRNParameter);
        }

        /// <summary>
        /// Returns inventory rows for a vehicle ID. A null ID is sent as an int-typed NULL rather
        /// than causing an error here.
        /// </summary>
        public ObjectResult<tdm_spVehicleInventorySelectByVehicleID_Result> tdm_spVehicleInventorySelectByVehicleID(Nullable<int> vehicleID)
        {
            ObjectParameter vehicleIDParameter;
            if (vehicleID.HasValue)
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", vehicleID);
            }
            else
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", typeof(int));
            }

            return base.ExecuteFunction<tdm_spVehicleInventorySelectByVehicleID_Result>("tdm_spVehicleInventorySelectByVehicleID", vehicleIDParameter);
        }

        /// <summary>
        /// Returns inventory rows for a VIN. Only a null VIN is turned into a string-typed NULL;
        /// any other string is passed through unchanged.
        /// </summary>
        public ObjectResult<spVehicleInventoryFetchByVIN_Result> spVehicleInventoryFetchByVIN(string vIN)
        {
            ObjectParameter vINParameter;
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }

            return base.ExecuteFunction<spVehicleInventoryFetchByVIN_Result>("spVehicleInventoryFetchByVIN", vINParameter);
        }

        /// <summary>
        /// The only method here that returns booleans. Each row yields a nullable bool, so a NULL
        /// from the procedure reaches the caller as null, not as false.
        /// </summary>
        public ObjectResult<Nullable<bool>> tdm_spVehicleRouteFetchIsNewRouteByVehicleIDRouteID(Nullable<int> vehicleID, Nullable<int> routeID)
        {
            ObjectParameter vehicleIDParameter;
            if (vehicleID.HasValue)
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", vehicleID);
            }
            else
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", typeof(int));
            }

            ObjectParameter routeIDParameter;
            if (routeID.HasValue)
            {
                routeIDParameter = new ObjectParameter("RouteID", routeID);
            }
            else
            {
                routeIDParameter = new ObjectParameter("RouteID", typeof(int));
            }

            return base.ExecuteFunction<Nullable<bool>>("tdm_spVehicleRouteFetchIsNewRouteByVehicleIDRouteID", vehicleIDParameter, routeIDParameter);
        }

        /// <summary>
        /// Nine inputs covering three IDs, two dates, three strings and a bool. Each is converted
        /// on its own, so a missing CustomResult is sent as a bool-typed NULL, not as false, and a
        /// missing date is not replaced with a default.
        /// </summary>
        public ObjectResult<Nullable<int>> tdm_spVehiclePedimentoInsert(Nullable<int> loadVehicleID, Nullable<int> vehicleVesselVoyageXRefID, Nullable<int> vehicleID, Nullable<global::System.DateTime> pedimentoDate, string pedimentoNumber, string remesaNumber, string pedimentoReference, Nullable<global::System.DateTime> crossingDate, Nullable<bool> customResult)
        {
            ObjectParameter loadVehicleIDParameter;
            if (loadVehicleID.HasValue)
            {
                loadVehicleIDParameter = new ObjectParameter("LoadVehicleID", loadVehicleID);
            }
            else
            {
                loadVehicleIDParameter = new ObjectParameter("LoadVehicleID", typeof(int));
            }

            ObjectParameter vehicleVesselVoyageXRefIDParameter;
            if (vehicleVesselVoyageXRefID.HasValue)
            {
                vehicleVesselVoyageXRefIDParameter = new ObjectParameter("VehicleVesselVoyageXRefID", vehicleVesselVoyageXRefID);
            }
            else
            {
                vehicleVesselVoyageXRefIDParameter = new ObjectParameter("VehicleVesselVoyageXRefID", typeof(int));
            }

            ObjectParameter vehicleIDParameter;
            if (vehicleID.HasValue)
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", vehicleID);
            }
            else
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", typeof(int));
            }

            ObjectParameter pedimentoDateParameter;
            if (pedimentoDate.HasValue)
            {
                pedimentoDateParameter = new ObjectParameter("PedimentoDate", pedimentoDate);
            }
            else
            {
                pedimentoDateParameter = new ObjectParameter("PedimentoDate", typeof(global::System.DateTime));
            }

            ObjectParameter pedimentoNumberParameter;
            if (pedimentoNumber != null)
            {
                pedimentoNumberParameter = new ObjectParameter("PedimentoNumber", pedimentoNumber);
            }
            else
            {
                pedimentoNumberParameter = new ObjectParameter("PedimentoNumber", typeof(string));
            }

            ObjectParameter remesaNumberParameter;
            if (remesaNumber != null)
            {
                remesaNumberParameter = new ObjectParameter("RemesaNumber", remesaNumber);
            }
            else
            {
                remesaNumberParameter = new ObjectParameter("RemesaNumber", typeof(string));
            }

            ObjectParameter pedimentoReferenceParameter;
            if (pedimentoReference != null)
            {
                pedimentoReferenceParameter = new ObjectParameter("PedimentoReference", pedimentoReference);
            }
            else
            {
                pedimentoReferenceParameter = new ObjectParameter("PedimentoReference", typeof(string));
            }

            ObjectParameter crossingDateParameter;
            if (crossingDate.HasValue)
            {
                crossingDateParameter = new ObjectParameter("CrossingDate", crossingDate);
            }
            else
            {
                crossingDateParameter = new ObjectParameter("CrossingDate", typeof(global::System.DateTime));
            }

            ObjectParameter customResultParameter;
            if (customResult.HasValue)
            {
                customResultParameter = new ObjectParameter("CustomResult", customResult);
            }
            else
            {
                // typeof(bool) keeps the parameter's type fixed when no value is supplied.
                customResultParameter = new ObjectParameter("CustomResult", typeof(bool));
            }

            // The nine parameters are listed in the same order as the method's arguments. Adding
            // or removing an input means changing both its block above and this list.
            return base.ExecuteFunction<Nullable<int>>("tdm_spVehiclePedimentoInsert", loadVehicleIDParameter, vehicleVesselVoyageXRefIDParameter, vehicleIDParameter, pedimentoDateParameter, pedimentoNumberParameter, remesaNumberParameter, pedimentoReferenceParameter, crossingDateParameter, customResultParameter);
        }

		/// <summary>
		/// Takes a vehicle ID instead of the vehicle-route ID used by
		/// tdm_spVehicleRouteDeactivateByVehicleRouteID. The caller chooses which import runs by
		/// choosing the method.
		/// </summary>
		public ObjectResult<Nullable<int>> tdm_spVehicleRouteDeactivateByVehicleID(Nullable<int> vehicleID)
        {
            ObjectParameter vehicleIDParameter;
            if (vehicleID.HasValue)
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", vehicleID);
            }
            else
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", typeof(int));
            }

            return base.ExecuteFunction<Nullable<int>>("tdm_spVehicleRouteDeactivateByVehicleID", vehicleIDParameter);
        }

        /// <summary>
        /// Returns the procedure's count output for one vessel voyage as rows of nullable ints. A
        /// null ID is sent as an int-typed NULL.
        /// </summary>
        public ObjectResult<Nullable<int>> tdm_spEDIPODCertificateCountSelect(Nullable<int> vesselVoyageID)
        {
            ObjectParameter vesselVoyageIDParameter;
            if (vesselVoyageID.HasValue)
            {
                vesselVoyageIDParameter = new ObjectParameter("VesselVoyageID", vesselVoyageID);
            }
            else
            {
                vesselVoyageIDParameter = new ObjectParameter("VesselVoyageID", typeof(int));
            }

            return base.ExecuteFunction<Nullable<int>>("tdm_spEDIPODCertificateCountSelect", vesselVoyageIDParameter);
        }
        #endregion
    }
}

/*
 * Wraps an entity-model object context so callers can run named database functions through
 * strongly typed C# methods. Each of the three constructors passes a connection source and the
 * fixed container name to BaseContext, then turns on lazy loading. Every other method follows one
 * pattern: it turns each nullable C# argument into an ObjectParameter, carrying a value when one
 * is present and only a declared type when it is absent. It then calls base.ExecuteFunction with
 * the import name and those parameters, and returns the ObjectResult unchanged. The methods keep
 * no state of their own; the only thing they share is the context's connection, reached through
 * the base class.
 */
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    #region Using Directives

    using System;
    using System.Data.EntityClient;
    using System.Data.Objects;
    using Melsabex.RALDERIA.EltaVik.Entity;

    #endregion

    /// <summary>
    /// Context class whose methods all go through BaseContext's ExecuteFunction and ContextOptions.
    /// Any behaviour not shown here, such as connection handling and disposal, comes from the base.
    /// A function import is added by copying the pattern below: build one ObjectParameter per
    /// argument, then pass the import name and the parameters in a single ExecuteFunction call.
    /// </summary>
    public class RALDERIA_railLoading_Entities : BaseContext
    {
        #region Constants

        /// <summary>
        /// The parameterless constructor passes this value to the base as its connection argument.
        /// Changing it changes where a default-constructed context connects. The other two
        /// constructors ignore it.
        /// </summary>
        public const string ConnectionString = "RALDERIA_railLoading_Entities";
        /// <summary>
        /// Every constructor passes this as the container name. The import names given to
        /// ExecuteFunction below have no container prefix, so each one has to be found in this
        /// container for the call to resolve.
        /// </summary>
        public const string ContainerName = "RALDERIA_railLoading_Entities";

        #endregion

        #region Constructors

        /// <summary>
        /// Initialize a new RALDERIA_railLoading_Entities object with default connection name.
        /// </summary>
        public RALDERIA_railLoading_Entities()
            : base(ConnectionString, ContainerName)
        {
            // Turns on lazy loading, so navigation properties on entities from this context can
            // load on first access instead of needing explicit loads. All three constructors set
            // this flag, so a context behaves the same however it was built.
            this.ContextOptions.LazyLoadingEnabled = true;
        }

        /// <summary>
        /// Initialize a new RALDERIA_railLoading_Entities object with a connection string.
        /// </summary>
        public RALDERIA_railLoading_Entities(string connectionString)
            : base(connectionString, ContainerName)
        {
            // Same setup as the default constructor. Only the connection source differs: the
            // caller's string replaces the ConnectionString constant, while the container name
            // stays fixed.
            this.ContextOptions.LazyLoadingEnabled = true;
        }

        /// <summary>
        /// Initialize a new RALDERIA_railLoading_Entities object with a connection.
        /// </summary>
        public RALDERIA_railLoading_Entities(EntityConnection connection)
            : base(connection, ContainerName)
        {
            // Lazy loading is set here too, because this constructor reaches the base through a
            // different overload and would not otherwise share the other constructors' setting.
            this.ContextOptions.LazyLoadingEnabled = true;
        }

        #endregion

        #region Function Imports

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="originLocationID">No Metadata Documentation available.</param>
        /// <param name="loadCustomerID">No Metadata Documentation available.</param>
        public ObjectResult<railLoading_spFetchANSI404N1Data_Result> railLoading_spFetchANSI404N1Data(Nullable<int> originLocationID, Nullable<int> loadCustomerID)
        {
            // Both arguments are optional and handled separately. For example, calling with (12,
            // null) sends OriginLocationID with the value 12 and LoadCustomerID as an int-typed
            // parameter with no value. The database function therefore gets a NULL for the
            // customer rather than the call failing in C#.
            ObjectParameter originLocationIDParameter;
            if (originLocationID.HasValue)
            {
                originLocationIDParameter = new ObjectParameter("OriginLocationID", originLocationID);
            }
            else
            {
                // The value constructor takes its type from the value, and an absent int? gives it
                // nothing to take. This overload declares the parameter as int without a value, so
                // the database sees a typed NULL.
                originLocationIDParameter = new ObjectParameter("OriginLocationID", typeof(int));
            }
    
            // Built the same way as the location parameter: HasValue picks between sending the
            // boxed int and sending a typed, valueless int parameter.
            ObjectParameter loadCustomerIDParameter;
            if (loadCustomerID.HasValue)
            {
                loadCustomerIDParameter = new ObjectParameter("LoadCustomerID", loadCustomerID);
            }
            else
            {
                loadCustomerIDParameter = new ObjectParameter("LoadCustomerID", typeof(int));
            }
    
            // ExecuteFunction runs the import when it is called, not when the result is
            // enumerated. The ObjectResult streams the rows mapped to
            // railLoading_spFetchANSI404N1Data_Result, and an ObjectResult can only be enumerated
            // once. Callers who need the rows twice have to copy them first, for example with
            // ToList.
            return base.ExecuteFunction<railLoading_spFetchANSI404N1Data_Result>("railLoading_spFetchANSI404N1Data", originLocationIDParameter, loadCustomerIDParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="originRouteCode">No Metadata Documentation available.</param>
        /// <param name="destinationRouteCode">No Metadata Documentation available.</param>
        /// <param name="originCarrierID">No Metadata Documentation available.</param>
        public ObjectResult<railLoading_spRoutingDataFetch_Result> railLoading_spRoutingDataFetch(string originRouteCode, string destinationRouteCode, Nullable<int> originCarrierID)
        {
            // Strings cannot use HasValue, so a plain null check takes its place. Only a null
            // reference takes the typed-NULL branch; any other string is sent as given.
            ObjectParameter originRouteCodeParameter;
            if (originRouteCode != null)
            {
                originRouteCodeParameter = new ObjectParameter("OriginRouteCode", originRouteCode);
            }
            else
            {
                // typeof(string) gives the missing route code a declared type. For example, ("A1",
                // null, 7) sends OriginRouteCode "A1", a NULL DestinationRouteCode and
                // OriginCarrierID 7.
                originRouteCodeParameter = new ObjectParameter("OriginRouteCode", typeof(string));
            }
    
            ObjectParameter destinationRouteCodeParameter;
            if (destinationRouteCode != null)
            {
                destinationRouteCodeParameter = new ObjectParameter("DestinationRouteCode", destinationRouteCode);
            }
            else
            {
                destinationRouteCodeParameter = new ObjectParameter("DestinationRouteCode", typeof(string));
            }
    
            // The carrier ID is the one numeric argument here and follows the int? pattern, so a
            // null carrier becomes an int-typed NULL, just as a null route code becomes a
            // string-typed one.
            ObjectParameter originCarrierIDParameter;
            if (originCarrierID.HasValue)
            {
                originCarrierIDParameter = new ObjectParameter("OriginCarrierID", originCarrierID);
            }
            else
            {
                originCarrierIDParameter = new ObjectParameter("OriginCarrierID", typeof(int));
            }
    
            // The three parameters are passed in the same order as the method's arguments. The
            // import name string, not the C# method name, is what decides which function runs.
            return base.ExecuteFunction<railLoading_spRoutingDataFetch_Result>("railLoading_spRoutingDataFetch", originRouteCodeParameter, destinationRouteCodeParameter, originCarrierIDParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="customerID">No Metadata Documentation available.</param>
        public ObjectResult<railLoading_spCustomerDeckConfigSelectByCustomerID_Result> railLoading_spCustomerDeckConfigSelectByCustomerID(Nullable<int> customerID)
        {
            // Single-argument lookup. A null customerID still reaches the database as a typed
            // NULL; no check in C# stops the call.
            ObjectParameter customerIDParameter;
            if (customerID.HasValue)
            {
                customerIDParameter = new ObjectParameter("CustomerID", customerID);
            }
            else
            {
                customerIDParameter = new ObjectParameter("CustomerID", typeof(int));
            }
    
            // Returns rows mapped to railLoading_spCustomerDeckConfigSelectByCustomerID_Result.
            // Any filtering happens in the database function, not in this method.
            return base.ExecuteFunction<railLoading_spCustomerDeckConfigSelectByCustomerID_Result>("railLoading_spCustomerDeckConfigSelectByCustomerID", customerIDParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="customerID">No Metadata Documentation available.</param>
        public ObjectResult<railLoading_spRakeFetchByCustomerID_Result> railLoading_spRakeFetchByCustomerID(Nullable<int> customerID)
        {
            // Same single-int pattern as the deck-configuration lookup, with the same "CustomerID"
            // parameter name, but it calls a different import.
            ObjectParameter customerIDParameter;
            if (customerID.HasValue)
            {
                customerIDParameter = new ObjectParameter("CustomerID", customerID);
            }
            else
            {
                customerIDParameter = new ObjectParameter("CustomerID", typeof(int));
            }
    
            // The rows come back typed as railLoading_spRakeFetchByCustomerID_Result. Each call
            // sends a new database command, because the context does not cache function results.
            return base.ExecuteFunction<railLoading_spRakeFetchByCustomerID_Result>("railLoading_spRakeFetchByCustomerID", customerIDParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="rakeID">No Metadata Documentation available.</param>
        public ObjectResult<railLoading_spRakeFetchByID_Result> railLoading_spRakeFetchByID(Nullable<int> rakeID)
        {
            // A rake looked up by its key. Passing null sends an int-typed NULL named "RakeID"
            // instead of throwing.
            ObjectParameter rakeIDParameter;
            if (rakeID.HasValue)
            {
                rakeIDParameter = new ObjectParameter("RakeID", rakeID);
            }
            else
            {
                rakeIDParameter = new ObjectParameter("RakeID", typeof(int));
            }
    
            // Returns an ObjectResult rather than one object. Callers that expect a single rake
            // must take it from the sequence themselves, for example with FirstOrDefault.
            return base.ExecuteFunction<railLoading_spRakeFetchByID_Result>("railLoading_spRakeFetchByID", rakeIDParameter);
        }

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="rakeNumber">No Metadata Documentation available.</param>
        /// <param name="customerID">No Metadata Documentation available.</param>
        /// <param name="defaultCarrierID">No Metadata Documentation available.</param>
        public ObjectResult<Nullable<decimal>> railLoading_spRakeInsert(string rakeNumber, Nullable<int> customerID, Nullable<int> defaultCarrierID)
        {
            // Insert wrapper with three arguments. The string is null-checked and the two int?
            // arguments use HasValue. For example, ("R-100", 3, null) sends RakeNumber "R-100",
            // CustomerID 3 and a NULL DefaultCarrierID.
            ObjectParameter rakeNumberParameter;
            if (rakeNumber != null)
            {
                rakeNumberParameter = new ObjectParameter("RakeNumber", rakeNumber);
            }
            else
            {
                rakeNumberParameter = new ObjectParameter("RakeNumber", typeof(string));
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
    
            ObjectParameter defaultCarrierIDParameter;
            if (defaultCarrierID.HasValue)
            {
                defaultCarrierIDParameter = new ObjectParameter("DefaultCarrierID", defaultCarrierID);
            }
            else
            {
                defaultCarrierIDParameter = new ObjectParameter("DefaultCarrierID", typeof(int));
            }
    
            // The result is a sequence of decimal? scalars, one per returned row. A NULL in that
            // column arrives as null rather than causing a conversion error, so callers must
            // handle null when reading it.
            return base.ExecuteFunction<Nullable<decimal>>("railLoading_spRakeInsert", rakeNumberParameter, customerIDParameter, defaultCarrierIDParameter);
        }

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="iD">No Metadata Documentation available.</param>
        /// <param name="defaultCarrierID">No Metadata Documentation available.</param>
        /// <param name="active">No Metadata Documentation available.</param>
        /// <param name="activeChangedUserID">No Metadata Documentation available.</param>
        /// <param name="dateActiveChanged">No Metadata Documentation available.</param>
        public ObjectResult<Nullable<int>> railLoading_spRakeUpdateByID(Nullable<int> iD, Nullable<int> defaultCarrierID, Nullable<bool> active, Nullable<int> activeChangedUserID, Nullable<global::System.DateTime> dateActiveChanged)
        {
            // Update wrapper with five independent optional arguments. Each is turned into a
            // parameter on its own, so any mix of present and absent values is sent. How a NULL
            // column is treated is left entirely to the database function.
            ObjectParameter iDParameter;
            if (iD.HasValue)
            {
                iDParameter = new ObjectParameter("ID", iD);
            }
            else
            {
                iDParameter = new ObjectParameter("ID", typeof(int));
            }
    
            ObjectParameter defaultCarrierIDParameter;
            if (defaultCarrierID.HasValue)
            {
                defaultCarrierIDParameter = new ObjectParameter("DefaultCarrierID", defaultCarrierID);
            }
            else
            {
                defaultCarrierIDParameter = new ObjectParameter("DefaultCarrierID", typeof(int));
            }
    
            // The bool? flag follows the same rule as the int? arguments. A false value is still a
            // value and is sent as false; only an absent flag becomes NULL.
            ObjectParameter activeParameter;
            if (active.HasValue)
            {
                activeParameter = new ObjectParameter("Active", active);
            }
            else
            {
                // typeof(bool) gives the NULL Active parameter a boolean type, in step with the
                // bool? argument's underlying type.
                activeParameter = new ObjectParameter("Active", typeof(bool));
            }
    
            ObjectParameter activeChangedUserIDParameter;
            if (activeChangedUserID.HasValue)
            {
                activeChangedUserIDParameter = new ObjectParameter("ActiveChangedUserID", activeChangedUserID);
            }
            else
            {
                activeChangedUserIDParameter = new ObjectParameter("ActiveChangedUserID", typeof(int));
            }
    
            // DateTime? uses HasValue like the other nullable structs. When a value is present,
            // the boxed DateTime is sent unchanged, with no conversion or rounding here.
            ObjectParameter dateActiveChangedParameter;
            if (dateActiveChanged.HasValue)
            {
                dateActiveChangedParameter = new ObjectParameter("DateActiveChanged", dateActiveChanged);
            }
            else
            {
                // The absent date is declared with the fully qualified System.DateTime type, the
                // same type the valued branch would carry.
                dateActiveChangedParameter = new ObjectParameter("DateActiveChanged", typeof(global::System.DateTime));
            }
    
            // Returns int? scalars; as with every method here, what the number means is decided by
            // the database function.
            return base.ExecuteFunction<Nullable<int>>("railLoading_spRakeUpdateByID", iDParameter, defaultCarrierIDParameter, activeParameter, activeChangedUserIDParameter, dateActiveChangedParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="railWagonDeckID">No Metadata Documentation available.</param>
        public ObjectResult<Nullable<int>> railLoading_spRakeWagonDeckDeleteById(Nullable<int> railWagonDeckID)
        {
            // Delete wrapper with one argument. Its parameter name is "RailWagonDeckID", while the
            // deck fetch below uses "RakeWagonDeckID". Each string has to match the parameter of
            // its own import, not the other.
            ObjectParameter railWagonDeckIDParameter;
            if (railWagonDeckID.HasValue)
            {
                railWagonDeckIDParameter = new ObjectParameter("RailWagonDeckID", railWagonDeckID);
            }
            else
            {
                railWagonDeckIDParameter = new ObjectParameter("RailWagonDeckID", typeof(int));
            }
    
            // The delete runs as soon as ExecuteFunction is called, whether or not the returned
            // ObjectResult is ever enumerated.
            return base.ExecuteFunction<Nullable<int>>("railLoading_spRakeWagonDeckDeleteById", railWagonDeckIDParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="rakeWagonID">No Metadata Documentation available.</param>
        /// <param name="deckLetter">No Metadata Documentation available.</param>
        /// <param name="deckCapacity">No Metadata Documentation available.</param>
        public ObjectResult<Nullable<decimal>> railLoading_spRakeWagonDeckInsert(Nullable<int> rakeWagonID, string deckLetter, Nullable<int> deckCapacity)
        {
            // Insert for a deck under a wagon. The wagon ID and capacity use HasValue and the deck
            // letter uses a null check. For example, (40, "B", 12) sends RakeWagonID 40,
            // DeckLetter "B" and DeckCapacity 12.
            ObjectParameter rakeWagonIDParameter;
            if (rakeWagonID.HasValue)
            {
                rakeWagonIDParameter = new ObjectParameter("RakeWagonID", rakeWagonID);
            }
            else
            {
                rakeWagonIDParameter = new ObjectParameter("RakeWagonID", typeof(int));
            }
    
            // The deck letter is a string, so a null reference is the only case sent as a
            // string-typed NULL.
            ObjectParameter deckLetterParameter;
            if (deckLetter != null)
            {
                deckLetterParameter = new ObjectParameter("DeckLetter", deckLetter);
            }
            else
            {
                deckLetterParameter = new ObjectParameter("DeckLetter", typeof(string));
            }
    
            ObjectParameter deckCapacityParameter;
            if (deckCapacity.HasValue)
            {
                deckCapacityParameter = new ObjectParameter("DeckCapacity", deckCapacity);
            }
            else
            {
                deckCapacityParameter = new ObjectParameter("DeckCapacity", typeof(int));
            }
    
            // Like the rake insert, this reads back decimal? scalars, so callers handle a possible
            // null the same way.
            return base.ExecuteFunction<Nullable<decimal>>("railLoading_spRakeWagonDeckInsert", rakeWagonIDParameter, deckLetterParameter, deckCapacityParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="iD">No Metadata Documentation available.</param>
        /// <param name="newCapacity">No Metadata Documentation available.</param>
        public ObjectResult<Nullable<decimal>> railLoading_spRakeWagonDeckUpdateCapacity(Nullable<int> iD, Nullable<int> newCapacity)
        {
            // Two-argument update. For example, (9, 20) sends ID 9 and NewCapacity 20, and (9,
            // null) sends ID 9 with an int-typed NULL capacity.
            ObjectParameter iDParameter;
            if (iD.HasValue)
            {
                iDParameter = new ObjectParameter("ID", iD);
            }
            else
            {
                iDParameter = new ObjectParameter("ID", typeof(int));
            }
    
            ObjectParameter newCapacityParameter;
            if (newCapacity.HasValue)
            {
                newCapacityParameter = new ObjectParameter("NewCapacity", newCapacity);
            }
            else
            {
                newCapacityParameter = new ObjectParameter("NewCapacity", typeof(int));
            }
    
            // Returns decimal? scalars, unlike the rake update, which returns int?. The declared
            // scalar type has to match what each import returns.
            return base.ExecuteFunction<Nullable<decimal>>("railLoading_spRakeWagonDeckUpdateCapacity", iDParameter, newCapacityParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="iD">No Metadata Documentation available.</param>
        public ObjectResult<Nullable<int>> railLoading_spRakeWagonDeleteByID(Nullable<int> iD)
        {
            // Delete keyed by "ID". The same parameter name is used by several other imports, and
            // it is correct here because each import has its own parameter list.
            ObjectParameter iDParameter;
            if (iD.HasValue)
            {
                iDParameter = new ObjectParameter("ID", iD);
            }
            else
            {
                iDParameter = new ObjectParameter("ID", typeof(int));
            }
    
            // A null iD reaches the database as a NULL rather than being rejected in C#. The
            // effect of deleting by NULL depends on the function, not on this wrapper.
            return base.ExecuteFunction<Nullable<int>>("railLoading_spRakeWagonDeleteByID", iDParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="railCarNumber">No Metadata Documentation available.</param>
        /// <param name="rakeID">No Metadata Documentation available.</param>
        /// <param name="loadingPosition">No Metadata Documentation available.</param>
        /// <param name="equipmentID">No Metadata Documentation available.</param>
        public ObjectResult<Nullable<decimal>> railLoading_spRakeWagonInsert(string railCarNumber, Nullable<int> rakeID, Nullable<int> loadingPosition, Nullable<int> equipmentID)
        {
            // Four-argument wagon insert. Only railCarNumber is a string; the rest are int?. For
            // example, ("CAR7", 5, 1, null) sends RailCarNumber "CAR7", RakeID 5, LoadingPosition
            // 1 and a NULL EquipmentID.
            ObjectParameter railCarNumberParameter;
            if (railCarNumber != null)
            {
                railCarNumberParameter = new ObjectParameter("RailCarNumber", railCarNumber);
            }
            else
            {
                railCarNumberParameter = new ObjectParameter("RailCarNumber", typeof(string));
            }
    
            ObjectParameter rakeIDParameter;
            if (rakeID.HasValue)
            {
                rakeIDParameter = new ObjectParameter("RakeID", rakeID);
            }
            else
            {
                rakeIDParameter = new ObjectParameter("RakeID", typeof(int));
            }
    
            // The loading position is sent exactly as given. No range or ordering check is applied
            // in C#, so zero or negative positions also reach the database.
            ObjectParameter loadingPositionParameter;
            if (loadingPosition.HasValue)
            {
                loadingPositionParameter = new ObjectParameter("LoadingPosition", loadingPosition);
            }
            else
            {
                loadingPositionParameter = new ObjectParameter("LoadingPosition", typeof(int));
            }
    
            ObjectParameter equipmentIDParameter;
            if (equipmentID.HasValue)
            {
                equipmentIDParameter = new ObjectParameter("EquipmentID", equipmentID);
            }
            else
            {
                equipmentIDParameter = new ObjectParameter("EquipmentID", typeof(int));
            }
    
            // Scalar decimal? results again, one per row, read the same way as from the other
            // insert wrappers.
            return base.ExecuteFunction<Nullable<decimal>>("railLoading_spRakeWagonInsert", railCarNumberParameter, rakeIDParameter, loadingPositionParameter, equipmentIDParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="iD">No Metadata Documentation available.</param>
        /// <param name="railCarNumber">No Metadata Documentation available.</param>
        /// <param name="loadingPosition">No Metadata Documentation available.</param>
        /// <param name="equipmentID">No Metadata Documentation available.</param>
        public ObjectResult<Nullable<int>> railLoading_spRakeWagonUpdateByID(Nullable<int> iD, string railCarNumber, Nullable<int> loadingPosition, Nullable<int> equipmentID)
        {
            // Mirrors the wagon insert's arguments, except that the ID replaces RakeID as the
            // first parameter, so this update cannot move a wagon to another rake.
            ObjectParameter iDParameter;
            if (iD.HasValue)
            {
                iDParameter = new ObjectParameter("ID", iD);
            }
            else
            {
                iDParameter = new ObjectParameter("ID", typeof(int));
            }
    
            // The same string null check as the insert. An absent car number is sent as NULL, not
            // skipped.
            ObjectParameter railCarNumberParameter;
            if (railCarNumber != null)
            {
                railCarNumberParameter = new ObjectParameter("RailCarNumber", railCarNumber);
            }
            else
            {
                railCarNumberParameter = new ObjectParameter("RailCarNumber", typeof(string));
            }
    
            ObjectParameter loadingPositionParameter;
            if (loadingPosition.HasValue)
            {
                loadingPositionParameter = new ObjectParameter("LoadingPosition", loadingPosition);
            }
            else
            {
                loadingPositionParameter = new ObjectParameter("LoadingPosition", typeof(int));
            }
    
            ObjectParameter equipmentIDParameter;
            if (equipmentID.HasValue)
            {
                equipmentIDParameter = new ObjectParameter("EquipmentID", equipmentID);
            }
            else
            {
                equipmentIDParameter = new ObjectParameter("EquipmentID", typeof(int));
            }
    
            // Returns int? scalars like the other update wrappers.
            return base.ExecuteFunction<Nullable<int>>("railLoading_spRakeWagonUpdateByID", iDParameter, railCarNumberParameter, loadingPositionParameter, equipmentIDParameter);
        }

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="rakeID">No Metadata Documentation available.</param>
        public ObjectResult<railLoading_spRakeWagonFetchByRakeID_Result> railLoading_spRakeWagonFetchByRakeID(Nullable<int> rakeID)
        {
            // Fetches the wagons for one rake. Its "RakeID" parameter has the same name as the one
            // in the wagon insert, but belongs to this import.
            ObjectParameter rakeIDParameter;
            if (rakeID.HasValue)
            {
                rakeIDParameter = new ObjectParameter("RakeID", rakeID);
            }
            else
            {
                rakeIDParameter = new ObjectParameter("RakeID", typeof(int));
            }
    
            // Rows map to railLoading_spRakeWagonFetchByRakeID_Result. Any ordering of the wagons
            // comes from the database function, since nothing here sorts them.
            return base.ExecuteFunction<railLoading_spRakeWagonFetchByRakeID_Result>("railLoading_spRakeWagonFetchByRakeID", rakeIDParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="iD">No Metadata Documentation available.</param>
        public ObjectResult<railLoading_spRakeWagonFetchByID_Result> railLoading_spRakeWagonFetchByID(Nullable<int> iD)
        {
            // Fetch by a single "ID" key; null becomes an int-typed NULL.
            ObjectParameter iDParameter;
            if (iD.HasValue)
            {
                iDParameter = new ObjectParameter("ID", iD);
            }
            else
            {
                iDParameter = new ObjectParameter("ID", typeof(int));
            }
    
            // The result is still a sequence even for a single-key lookup, so an unmatched ID
            // shows up as whatever the function returns, not as a C# null.
            return base.ExecuteFunction<railLoading_spRakeWagonFetchByID_Result>("railLoading_spRakeWagonFetchByID", iDParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="rakeWagonDeckID">No Metadata Documentation available.</param>
        public ObjectResult<railLoading_spRakeWagonDeckFetchByRakeWagonDeckID_Result> railLoading_spRakeWagonDeckFetchByRakeWagonDeckID(Nullable<int> rakeWagonDeckID)
        {
            // Deck lookup by its own key, sent as "RakeWagonDeckID". This is not the name the deck
            // delete uses.
            ObjectParameter rakeWagonDeckIDParameter;
            if (rakeWagonDeckID.HasValue)
            {
                rakeWagonDeckIDParameter = new ObjectParameter("RakeWagonDeckID", rakeWagonDeckID);
            }
            else
            {
                rakeWagonDeckIDParameter = new ObjectParameter("RakeWagonDeckID", typeof(int));
            }
    
            // Rows map to railLoading_spRakeWagonDeckFetchByRakeWagonDeckID_Result.
            return base.ExecuteFunction<railLoading_spRakeWagonDeckFetchByRakeWagonDeckID_Result>("railLoading_spRakeWagonDeckFetchByRakeWagonDeckID", rakeWagonDeckIDParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="rakeWagonID">No Metadata Documentation available.</param>
        public ObjectResult<railLoading_spRakeWagonDeckFetchByRakeWagonID_Result> railLoading_spRakeWagonDeckFetchByRakeWagonID(Nullable<int> rakeWagonID)
        {
            // Lists decks under one wagon, using the same "RakeWagonID" name that the deck insert
            // sends.
            ObjectParameter rakeWagonIDParameter;
            if (rakeWagonID.HasValue)
            {
                rakeWagonIDParameter = new ObjectParameter("RakeWagonID", rakeWagonID);
            }
            else
            {
                rakeWagonIDParameter = new ObjectParameter("RakeWagonID", typeof(int));
            }
    
            // The result can be enumerated only once. Binding it directly to more than one
            // consumer fails the second time unless the rows are copied first.
            return base.ExecuteFunction<railLoading_spRakeWagonDeckFetchByRakeWagonID_Result>("railLoading_spRakeWagonDeckFetchByRakeWagonID", rakeWagonIDParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="customerID">No Metadata Documentation available.</param>
        /// <param name="originLocationID">No Metadata Documentation available.</param>
        /// <param name="destinationLocationID">No Metadata Documentation available.</param>
        /// <param name="rangeTypeString">No Metadata Documentation available.</param>
        /// <param name="dtmStart">No Metadata Documentation available.</param>
        /// <param name="dtmEnd">No Metadata Documentation available.</param>
        /// <param name="rakeID">No Metadata Documentation available.</param>
        /// <param name="chkInloading">No Metadata Documentation available.</param>
        public ObjectResult<railLoading_spRPTDashboard_Result> railLoading_spRPTDashboard(Nullable<int> customerID, Nullable<int> originLocationID, Nullable<int> destinationLocationID, string rangeTypeString, Nullable<global::System.DateTime> dtmStart, Nullable<global::System.DateTime> dtmEnd, Nullable<int> rakeID, Nullable<bool> chkInloading)
        {
            // The widest wrapper, with eight independent optional arguments. Its parameter names
            // begin with a lower-case letter ("customerID", "originLocationID"), unlike most
            // imports in this class, and must be kept exactly as written.
            ObjectParameter customerIDParameter;
            if (customerID.HasValue)
            {
                customerIDParameter = new ObjectParameter("customerID", customerID);
            }
            else
            {
                customerIDParameter = new ObjectParameter("customerID", typeof(int));
            }
    
            ObjectParameter originLocationIDParameter;
            if (originLocationID.HasValue)
            {
                originLocationIDParameter = new ObjectParameter("originLocationID", originLocationID);
            }
            else
            {
                originLocationIDParameter = new ObjectParameter("originLocationID", typeof(int));
            }
    
            ObjectParameter destinationLocationIDParameter;
            if (destinationLocationID.HasValue)
            {
                destinationLocationIDParameter = new ObjectParameter("destinationLocationID", destinationLocationID);
            }
            else
            {
                destinationLocationIDParameter = new ObjectParameter("destinationLocationID", typeof(int));
            }
    
            // rangeTypeString is passed through untouched. No parsing or validation happens in C#,
            // so any string value reaches the database as given.
            ObjectParameter rangeTypeStringParameter;
            if (rangeTypeString != null)
            {
                rangeTypeStringParameter = new ObjectParameter("rangeTypeString", rangeTypeString);
            }
            else
            {
                rangeTypeStringParameter = new ObjectParameter("rangeTypeString", typeof(string));
            }
    
            // The start and end dates are turned into parameters separately. Nothing here checks
            // that dtmStart comes before dtmEnd, or that both are given together.
            ObjectParameter dtmStartParameter;
            if (dtmStart.HasValue)
            {
                dtmStartParameter = new ObjectParameter("dtmStart", dtmStart);
            }
            else
            {
                dtmStartParameter = new ObjectParameter("dtmStart", typeof(global::System.DateTime));
            }
    
            ObjectParameter dtmEndParameter;
            if (dtmEnd.HasValue)
            {
                dtmEndParameter = new ObjectParameter("dtmEnd", dtmEnd);
            }
            else
            {
                dtmEndParameter = new ObjectParameter("dtmEnd", typeof(global::System.DateTime));
            }
    
            ObjectParameter rakeIDParameter;
            if (rakeID.HasValue)
            {
                rakeIDParameter = new ObjectParameter("rakeID", rakeID);
            }
            else
            {
                rakeIDParameter = new ObjectParameter("rakeID", typeof(int));
            }
    
            // The bool? flag: true and false are both sent as values; only an absent flag becomes
            // a bool-typed NULL.
            ObjectParameter chkInloadingParameter;
            if (chkInloading.HasValue)
            {
                chkInloadingParameter = new ObjectParameter("chkInloading", chkInloading);
            }
            else
            {
                chkInloadingParameter = new ObjectParameter("chkInloading", typeof(bool));
            }
    
            // The eight parameters are passed in the same order as the method's arguments, and the
            // rows map to railLoading_spRPTDashboard_Result.
            return base.ExecuteFunction<railLoading_spRPTDashboard_Result>("railLoading_spRPTDashboard", customerIDParameter, originLocationIDParameter, destinationLocationIDParameter, rangeTypeStringParameter, dtmStartParameter, dtmEndParameter, rakeIDParameter, chkInloadingParameter);
        }

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="locationID">No Metadata Documentation available.</param>
        public ObjectResult<railloading_spInventoryMissingRouteDefinition_Result> railloading_spInventoryMissingRouteDefinition(Nullable<int> locationID)
        {
            // The method and import name begin with "railloading" in lower case, unlike the rest
            // of the class. The string passed to ExecuteFunction has to keep that spelling to
            // resolve.
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("locationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("locationID", typeof(int));
            }
    
            // Returns rows typed as railloading_spInventoryMissingRouteDefinition_Result; the
            // lower-case spelling carries through to the result type.
            return base.ExecuteFunction<railloading_spInventoryMissingRouteDefinition_Result>("railloading_spInventoryMissingRouteDefinition", locationIDParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="railStringID">No Metadata Documentation available.</param>
        public ObjectResult<Nullable<int>> railLoading_spRailStringLoadingPositionReverse(Nullable<int> railStringID)
        {
            // One int? argument. Whatever change the name suggests is made by the database
            // function when this call runs, not by any C# code here.
            ObjectParameter railStringIDParameter;
            if (railStringID.HasValue)
            {
                railStringIDParameter = new ObjectParameter("RailStringID", railStringID);
            }
            else
            {
                railStringIDParameter = new ObjectParameter("RailStringID", typeof(int));
            }
    
            // Returns int? scalars. The change is made at the moment of the call, so enumerating
            // the result is not needed for it to take effect.
            return base.ExecuteFunction<Nullable<int>>("railLoading_spRailStringLoadingPositionReverse", railStringIDParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="customerID">No Metadata Documentation available.</param>
        /// <param name="originRouteCode">No Metadata Documentation available.</param>
        /// <param name="destinationRouteCode">No Metadata Documentation available.</param>
        /// <param name="originCarrierID">No Metadata Documentation available.</param>
        /// <param name="originLocationID">No Metadata Documentation available.</param>
        public ObjectResult<railLoading_spRoutingDataSelect_Result> railLoading_spRoutingDataSelect(Nullable<int> customerID, string originRouteCode, string destinationRouteCode, Nullable<int> originCarrierID, Nullable<int> originLocationID)
        {
            // Five optional filters: two strings and three int?. For example, (3, "X", null, null,
            // 8) sends CustomerID 3, OriginRouteCode "X", two typed NULLs and OriginLocationID 8.
            ObjectParameter customerIDParameter;
            if (customerID.HasValue)
            {
                customerIDParameter = new ObjectParameter("CustomerID", customerID);
            }
            else
            {
                customerIDParameter = new ObjectParameter("CustomerID", typeof(int));
            }
    
            ObjectParameter originRouteCodeParameter;
            if (originRouteCode != null)
            {
                originRouteCodeParameter = new ObjectParameter("OriginRouteCode", originRouteCode);
            }
            else
            {
                originRouteCodeParameter = new ObjectParameter("OriginRouteCode", typeof(string));
            }
    
            ObjectParameter destinationRouteCodeParameter;
            if (destinationRouteCode != null)
            {
                destinationRouteCodeParameter = new ObjectParameter("DestinationRouteCode", destinationRouteCode);
            }
            else
            {
                destinationRouteCodeParameter = new ObjectParameter("DestinationRouteCode", typeof(string));
            }
    
            ObjectParameter originCarrierIDParameter;
            if (originCarrierID.HasValue)
            {
                originCarrierIDParameter = new ObjectParameter("OriginCarrierID", originCarrierID);
            }
            else
            {
                originCarrierIDParameter = new ObjectParameter("OriginCarrierID", typeof(int));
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
    
            // Rows map to railLoading_spRoutingDataSelect_Result. The parameter list adds
            // CustomerID and OriginLocationID to the three that railLoading_spRoutingDataFetch
            // sends.
            return base.ExecuteFunction<railLoading_spRoutingDataSelect_Result>("railLoading_spRoutingDataSelect", customerIDParameter, originRouteCodeParameter, destinationRouteCodeParameter, originCarrierIDParameter, originLocationIDParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="startDate">No Metadata Documentation available.</param>
        /// <param name="endDate">No Metadata Documentation available.</param>
        /// <param name="locationID">No Metadata Documentation available.</param>
        public ObjectResult<railLoading_spRPTMobileRailDashboard_Result> railLoading_spRPTMobileRailDashboard(Nullable<global::System.DateTime> startDate, Nullable<global::System.DateTime> endDate, Nullable<int> locationID)
        {
            // The date range is sent as two independent DateTime? values, with no check that both
            // are present or correctly ordered.
            ObjectParameter startDateParameter;
            if (startDate.HasValue)
            {
                startDateParameter = new ObjectParameter("StartDate", startDate);
            }
            else
            {
                startDateParameter = new ObjectParameter("StartDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter endDateParameter;
            if (endDate.HasValue)
            {
                endDateParameter = new ObjectParameter("EndDate", endDate);
            }
            else
            {
                endDateParameter = new ObjectParameter("EndDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            // Rows map to railLoading_spRPTMobileRailDashboard_Result; the LocationID parameter
            // here is capitalised, unlike the mobile summary imports below.
            return base.ExecuteFunction<railLoading_spRPTMobileRailDashboard_Result>("railLoading_spRPTMobileRailDashboard", startDateParameter, endDateParameter, locationIDParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="customerID">No Metadata Documentation available.</param>
        /// <param name="originRouteCode">No Metadata Documentation available.</param>
        /// <param name="destinationRouteCode">No Metadata Documentation available.</param>
        public ObjectResult<Nullable<int>> railLoading_spRoutingDataSelectOriginCarrierID(Nullable<int> customerID, string originRouteCode, string destinationRouteCode)
        {
            // Takes the same first three filters as the routing select but returns only int?
            // scalars. A missing match or a NULL column therefore reaches the caller as whatever
            // that sequence contains, possibly null.
            ObjectParameter customerIDParameter;
            if (customerID.HasValue)
            {
                customerIDParameter = new ObjectParameter("CustomerID", customerID);
            }
            else
            {
                customerIDParameter = new ObjectParameter("CustomerID", typeof(int));
            }
    
            ObjectParameter originRouteCodeParameter;
            if (originRouteCode != null)
            {
                originRouteCodeParameter = new ObjectParameter("OriginRouteCode", originRouteCode);
            }
            else
            {
                originRouteCodeParameter = new ObjectParameter("OriginRouteCode", typeof(string));
            }
    
            ObjectParameter destinationRouteCodeParameter;
            if (destinationRouteCode != null)
            {
                destinationRouteCodeParameter = new ObjectParameter("DestinationRouteCode", destinationRouteCode);
            }
            else
            {
                destinationRouteCodeParameter = new ObjectParameter("DestinationRouteCode", typeof(string));
            }
    
            // The three parameters are sent in argument order; a null string or ID becomes a typed
            // NULL.
            return base.ExecuteFunction<Nullable<int>>("railLoading_spRoutingDataSelectOriginCarrierID", customerIDParameter, originRouteCodeParameter, destinationRouteCodeParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="locationID">No Metadata Documentation available.</param>
        public ObjectResult<railLoading_spMobileDashboardSummary_Result> railLoading_spMobileDashboardSummary(Nullable<int> locationID)
        {
            // Mobile summary keyed by location. The parameter name is lower-case "locationID" and
            // must stay that way to match this import.
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("locationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("locationID", typeof(int));
            }
    
            // Rows map to railLoading_spMobileDashboardSummary_Result.
            return base.ExecuteFunction<railLoading_spMobileDashboardSummary_Result>("railLoading_spMobileDashboardSummary", locationIDParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="locationID">No Metadata Documentation available.</param>
        public ObjectResult<railLoading_spMobileDashboardCurrentTrackActivity_Result> railLoading_spMobileDashboardCurrentTrackActivity(Nullable<int> locationID)
        {
            // Same shape and parameter name as the summary wrapper, but it calls a different
            // import and returns a different result type.
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("locationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("locationID", typeof(int));
            }
    
            // Rows map to railLoading_spMobileDashboardCurrentTrackActivity_Result.
            return base.ExecuteFunction<railLoading_spMobileDashboardCurrentTrackActivity_Result>("railLoading_spMobileDashboardCurrentTrackActivity", locationIDParameter);
        }

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<spRakeFetchAll_Result> spRakeFetchAll()
        {
            // Takes no arguments, so no ObjectParameter is built and ExecuteFunction gets only the
            // import name. That name has no "railLoading_" prefix and has to be kept as written.
            return base.ExecuteFunction<spRakeFetchAll_Result>("spRakeFetchAll");
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<railLoading_spCarrierLookUpSelectForRailLoading_Result> railLoading_spCarrierLookUpSelectForRailLoading()
        {
            // Parameterless lookup; rows map to
            // railLoading_spCarrierLookUpSelectForRailLoading_Result and are read once.
            return base.ExecuteFunction<railLoading_spCarrierLookUpSelectForRailLoading_Result>("railLoading_spCarrierLookUpSelectForRailLoading");
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<railLoading_spRailStringSelectNeedingDPPossessors_Result> railLoading_spRailStringSelectNeedingDPPossessors()
        {
            // Parameterless select. Which rail strings come back is decided entirely by the
            // database function.
            return base.ExecuteFunction<railLoading_spRailStringSelectNeedingDPPossessors_Result>("railLoading_spRailStringSelectNeedingDPPossessors");
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="railStringID">No Metadata Documentation available.</param>
        public ObjectResult<Nullable<int>> railLoading_spRailStringUpdateDPPossessorsCreatedDate(Nullable<int> railStringID)
        {
            // Takes one rail-string ID. It pairs by name with the select above, but nothing in
            // this class makes one call depend on the other.
            ObjectParameter railStringIDParameter;
            if (railStringID.HasValue)
            {
                railStringIDParameter = new ObjectParameter("RailStringID", railStringID);
            }
            else
            {
                railStringIDParameter = new ObjectParameter("RailStringID", typeof(int));
            }
    
            // Returns int? scalars; the change runs as soon as this call is made.
            return base.ExecuteFunction<Nullable<int>>("railLoading_spRailStringUpdateDPPossessorsCreatedDate", railStringIDParameter);
        }

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<railLoading_spRailLoadSelectNeedingDPPossessors_Result> railLoading_spRailLoadSelectNeedingDPPossessors()
        {
            // Parameterless select, the rail-load counterpart of the rail-string select above,
            // with its own result type.
            return base.ExecuteFunction<railLoading_spRailLoadSelectNeedingDPPossessors_Result>("railLoading_spRailLoadSelectNeedingDPPossessors");
        }

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="railLoadID">No Metadata Documentation available.</param>
        public ObjectResult<Nullable<int>> railLoading_spRailLoadUpdateDPPossessorsCreatedDate(Nullable<int> railLoadID)
        {
            // Same single-ID pattern, sending "RailLoadID".
            ObjectParameter railLoadIDParameter;
            if (railLoadID.HasValue)
            {
                railLoadIDParameter = new ObjectParameter("RailLoadID", railLoadID);
            }
            else
            {
                railLoadIDParameter = new ObjectParameter("RailLoadID", typeof(int));
            }
    
            // Returns int? scalars and takes effect on the call itself, not on enumeration of the
            // result.
            return base.ExecuteFunction<Nullable<int>>("railLoading_spRailLoadUpdateDPPossessorsCreatedDate", railLoadIDParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="customerID">No Metadata Documentation available.</param>
        /// <param name="departureStart">No Metadata Documentation available.</param>
        /// <param name="departureEnd">No Metadata Documentation available.</param>
        public ObjectResult<spRPTRakeInTransitDataDump_Result> spRPTRakeInTransitDataDump(Nullable<int> customerID, Nullable<global::System.DateTime> departureStart, Nullable<global::System.DateTime> departureEnd)
        {
            // Mixes parameter name casing in one call: "customerID" starts with a lower-case
            // letter while "DepartureStart" and "DepartureEnd" start with capitals. Each string
            // has to match this import's parameter exactly.
            ObjectParameter customerIDParameter;
            if (customerID.HasValue)
            {
                customerIDParameter = new ObjectParameter("customerID", customerID);
            }
            else
            {
                customerIDParameter = new ObjectParameter("customerID", typeof(int));
            }
    
            // The departure window is two independent DateTime? values. Giving only one bound
            // sends the other as a DateTime-typed NULL.
            ObjectParameter departureStartParameter;
            if (departureStart.HasValue)
            {
                departureStartParameter = new ObjectParameter("DepartureStart", departureStart);
            }
            else
            {
                departureStartParameter = new ObjectParameter("DepartureStart", typeof(global::System.DateTime));
            }
    
            ObjectParameter departureEndParameter;
            if (departureEnd.HasValue)
            {
                departureEndParameter = new ObjectParameter("DepartureEnd", departureEnd);
            }
            else
            {
                departureEndParameter = new ObjectParameter("DepartureEnd", typeof(global::System.DateTime));
            }
    
            // Like spRakeFetchAll, the import name has no "railLoading_" prefix; rows map to
            // spRPTRakeInTransitDataDump_Result.
            return base.ExecuteFunction<spRPTRakeInTransitDataDump_Result>("spRPTRakeInTransitDataDump", customerIDParameter, departureStartParameter, departureEndParameter);
        }

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="trackID">No Metadata Documentation available.</param>
        public ObjectResult<railLoading_spTrackFetchByID_Result> railLoading_spTrackFetchByID(Nullable<int> trackID)
        {
            // Single-key track lookup; a null trackID is sent as an int-typed NULL named
            // "TrackID".
            ObjectParameter trackIDParameter;
            if (trackID.HasValue)
            {
                trackIDParameter = new ObjectParameter("TrackID", trackID);
            }
            else
            {
                trackIDParameter = new ObjectParameter("TrackID", typeof(int));
            }
    
            // Returns a sequence even for one key; taking the single row is up to the caller.
            return base.ExecuteFunction<railLoading_spTrackFetchByID_Result>("railLoading_spTrackFetchByID", trackIDParameter);
        }

        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="locationID">No Metadata Documentation available.</param>
        /// <param name="trackName">No Metadata Documentation available.</param>
        /// <param name="trackDescription">No Metadata Documentation available.</param>
        /// <param name="carrierID">No Metadata Documentation available.</param>
        /// <param name="createdByUserID">No Metadata Documentation available.</param>
        public ObjectResult<Nullable<decimal>> railLoading_spTrackInsert(Nullable<int> locationID, string trackName, string trackDescription, Nullable<int> carrierID, Nullable<int> createdByUserID)
        {
            // Five-argument insert: two int? IDs, two strings and the creating user's ID. For
            // example, (2, "T1", null, 4, 11) sends a NULL TrackDescription and values for
            // everything else.
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            ObjectParameter trackNameParameter;
            if (trackName != null)
            {
                trackNameParameter = new ObjectParameter("TrackName", trackName);
            }
            else
            {
                trackNameParameter = new ObjectParameter("TrackName", typeof(string));
            }
    
            // The description is optional on its own. A null reference here does not affect how
            // TrackName is sent.
            ObjectParameter trackDescriptionParameter;
            if (trackDescription != null)
            {
                trackDescriptionParameter = new ObjectParameter("TrackDescription", trackDescription);
            }
            else
            {
                trackDescriptionParameter = new ObjectParameter("TrackDescription", typeof(string));
            }
    
            ObjectParameter carrierIDParameter;
            if (carrierID.HasValue)
            {
                carrierIDParameter = new ObjectParameter("CarrierID", carrierID);
            }
            else
            {
                carrierIDParameter = new ObjectParameter("CarrierID", typeof(int));
            }
    
            ObjectParameter createdByUserIDParameter;
            if (createdByUserID.HasValue)
            {
                createdByUserIDParameter = new ObjectParameter("CreatedByUserID", createdByUserID);
            }
            else
            {
                createdByUserIDParameter = new ObjectParameter("CreatedByUserID", typeof(int));
            }
    
            // Returns decimal? scalars, the same result shape as the other insert wrappers.
            return base.ExecuteFunction<Nullable<decimal>>("railLoading_spTrackInsert", locationIDParameter, trackNameParameter, trackDescriptionParameter, carrierIDParameter, createdByUserIDParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="locationID">No Metadata Documentation available.</param>
        public ObjectResult<railLoading_spTracksFetchByLocationID_Result> railLoading_spTracksFetchByLocationID(Nullable<int> locationID)
        {
            // Lists tracks for one location, using the capitalised "LocationID" name rather than
            // the lower-case form used by the mobile imports.
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            // Rows map to railLoading_spTracksFetchByLocationID_Result.
            return base.ExecuteFunction<railLoading_spTracksFetchByLocationID_Result>("railLoading_spTracksFetchByLocationID", locationIDParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="trackID">No Metadata Documentation available.</param>
        /// <param name="trackName">No Metadata Documentation available.</param>
        /// <param name="trackDescription">No Metadata Documentation available.</param>
        /// <param name="carrierID">No Metadata Documentation available.</param>
        public ObjectResult<Nullable<int>> railLoading_spTrackUpdateByID(Nullable<int> trackID, string trackName, string trackDescription, Nullable<int> carrierID)
        {
            // Update wrapper keyed by "TrackID". Unlike the insert it takes no user ID, so nothing
            // here records who made the change.
            ObjectParameter trackIDParameter;
            if (trackID.HasValue)
            {
                trackIDParameter = new ObjectParameter("TrackID", trackID);
            }
            else
            {
                trackIDParameter = new ObjectParameter("TrackID", typeof(int));
            }
    
            ObjectParameter trackNameParameter;
            if (trackName != null)
            {
                trackNameParameter = new ObjectParameter("TrackName", trackName);
            }
            else
            {
                trackNameParameter = new ObjectParameter("TrackName", typeof(string));
            }
    
            ObjectParameter trackDescriptionParameter;
            if (trackDescription != null)
            {
                trackDescriptionParameter = new ObjectParameter("TrackDescription", trackDescription);
            }
            else
            {
                trackDescriptionParameter = new ObjectParameter("TrackDescription", typeof(string));
            }
    
            ObjectParameter carrierIDParameter;
            if (carrierID.HasValue)
            {
                carrierIDParameter = new ObjectParameter("CarrierID", carrierID);
            }
            else
            {
                carrierIDParameter = new ObjectParameter("CarrierID", typeof(int));
            }
    
            // Returns int? scalars; the four parameters are sent in argument order.
            return base.ExecuteFunction<Nullable<int>>("railLoading_spTrackUpdateByID", trackIDParameter, trackNameParameter, trackDescriptionParameter, carrierIDParameter);
        }
        
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="trackID">No Metadata Documentation available.</param>
        /// <param name="disabledByUserID">No Metadata Documentation available.</param>
        public ObjectResult<Nullable<int>> railLoading_spTrackUpdateDisableByID(Nullable<int> trackID, Nullable<int> disabledByUserID)
        {
            // Two-argument call that sends the track and the disabling user's ID. A null user ID
            // is sent as NULL rather than rejected in C#.
            ObjectParameter trackIDParameter;
            if (trackID.HasValue)
            {
                trackIDParameter = new ObjectParameter("TrackID", trackID);
            }
            else
            {
                trackIDParameter = new ObjectParameter("TrackID", typeof(int));
            }
    
            ObjectParameter disabledByUserIDParameter;
            if (disabledByUserID.HasValue)
            {
                disabledByUserIDParameter = new ObjectParameter("DisabledByUserID", disabledByUserID);
            }
            else
            {
                disabledByUserIDParameter = new ObjectParameter("DisabledByUserID", typeof(int));
            }
    
            // Returns int? scalars; the disabling happens when this call executes, which makes it
            // the last database action this wrapper performs.
            return base.ExecuteFunction<Nullable<int>>("railLoading_spTrackUpdateDisableByID", trackIDParameter, disabledByUserIDParameter);
        }

        #endregion
    }
}

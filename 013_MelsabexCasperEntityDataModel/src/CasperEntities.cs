/*
 * Opens an Entity Framework ObjectContext over the model's entity container and exposes three
 * typed wrappers, plus one with no parameters, for calling function imports. Each constructor
 * resolves the connection a different way, but all of them turn on lazy loading so that related
 * entities load when first accessed. Each wrapper builds an ObjectParameter for its argument and
 * hands it to ExecuteFunction, which returns the rows mapped onto a result type.
 */
namespace Melsabex.Casper.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using System.Data.EntityClient;
    using System.Xml.Serialization;
    
    
    /// <summary>
    /// The "name=" prefix in ConnectionString makes the base class look up a named entry in the
    /// application configuration rather than treat the text as a raw connection string.
    /// </summary>
    public class CasperEntities : ObjectContext
    {
        /// <summary>
        /// The connection string found in the 'CasperEntities' section of the application configuration file.
        /// </summary>
        public const string ConnectionString = "name=CasperEntities";
        /// <summary>
        /// The name of the entity container.
        /// </summary>
        public const string ContainerName = "CasperEntities";
        /// <summary>
        /// Initialize a new CasperEntities object.
        /// </summary>
        public CasperEntities() : 
                base(ConnectionString, ContainerName)
        {
            // Each constructor sets this flag, so every instance lazy-loads however it was built.
            this.ContextOptions.LazyLoadingEnabled = true;
        }
        /// <summary>
        /// Initialize a new CasperEntities object.
        /// </summary>
        /// <param name="connectionString">It is the connection string (property-value pairs separated by semicolons) of the data source that the ADO.NET Entity Framework uses to connect to the store.</param>
        public CasperEntities(string connectionString) : 
                base(connectionString, ContainerName)
        {
            this.ContextOptions.LazyLoadingEnabled = true;
        }
        /// <summary>
        /// Initialize a new CasperEntities object.
        /// </summary>
        public CasperEntities(EntityConnection connection) : 
                base(connection, ContainerName)
        {
            this.ContextOptions.LazyLoadingEnabled = true;
        }
        /// <summary>
        /// The ObjectResult can be enumerated only once, so callers that need the rows again should
        /// copy them into a list.
        /// </summary>
        public ObjectResult<Melsabex.Casper.Entity.dbo_spScannerProfileFetchLookup_Result> dbo_spScannerProfileFetchLookup(Nullable<global::System.Int32> userID)
        {
            ObjectParameter userIDParameter;
            // A null userID still yields a parameter, typed as Int32 but with no value, so the
            // function receives a null argument instead of failing for a missing parameter.
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(global::System.Int32));
            }
            return base.ExecuteFunction<Melsabex.Casper.Entity.dbo_spScannerProfileFetchLookup_Result>("dbo_spScannerProfileFetchLookup", userIDParameter);
        }
        public ObjectResult<Melsabex.Casper.Entity.dbo_spCasperEventTypeGetList_Result> dbo_spCasperEventTypeGetList()
        {
            // Takes no parameters, so the function name is the only thing passed.
            return base.ExecuteFunction<Melsabex.Casper.Entity.dbo_spCasperEventTypeGetList_Result>("dbo_spCasperEventTypeGetList");
        }
        public ObjectResult<Melsabex.Casper.Entity.dbo_spScannerProfileFetch_Result> dbo_spScannerProfileFetch(string scannerProfileCode)
        {
            ObjectParameter scannerProfileCodeParameter;
            // The same null rule applies to reference types: a null code becomes a string-typed
            // parameter with no value.
            if (scannerProfileCode != null)
            {
                scannerProfileCodeParameter = new ObjectParameter("ScannerProfileCode", scannerProfileCode);
            }
            else
            {
                scannerProfileCodeParameter = new ObjectParameter("ScannerProfileCode", typeof(string));
            }
            return base.ExecuteFunction<Melsabex.Casper.Entity.dbo_spScannerProfileFetch_Result>("dbo_spScannerProfileFetch", scannerProfileCodeParameter);
        }
        public ObjectResult<Melsabex.Casper.Entity.spScannerProfileFetchByEventTypeID_Result> spScannerProfileFetchByEventTypeID(Nullable<global::System.Int32> eventTypeID)
        {
            ObjectParameter eventTypeIDParameter;
            if (eventTypeID.HasValue)
            {
                eventTypeIDParameter = new ObjectParameter("EventTypeID", eventTypeID);
            }
            else
            {
                // The typeof argument gives the null parameter its type, which is needed because
                // there is no value to infer it from.
                eventTypeIDParameter = new ObjectParameter("EventTypeID", typeof(global::System.Int32));
            }
            return base.ExecuteFunction<Melsabex.Casper.Entity.spScannerProfileFetchByEventTypeID_Result>("spScannerProfileFetchByEventTypeID", eventTypeIDParameter);
        }
    }
}

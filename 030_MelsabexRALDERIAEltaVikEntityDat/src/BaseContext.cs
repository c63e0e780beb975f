using System.Configuration;
using System.Data.EntityClient;
using System.Data.Common;
using System.Data.Objects;
using System.Linq;


namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    public class BaseContext : ObjectContext
    {        
        /// <summary>
        /// The argument must be the name of a configured connection, not a raw connection string,
        /// because it is looked up in ConnectionStrings.
        /// </summary>
        public BaseContext(string nameOrConnectionString, string defaultContainerName)
            : base(CreateConnection(nameOrConnectionString), defaultContainerName)
        {
        }

        public BaseContext(EntityConnection ec, string defaultContainerName)
            : base(ec, defaultContainerName)
        {
        }

        

        /// <summary>
        /// Retrieves the connection string from the config file and creates a new instance of the EntityConnection class
        /// </summary>
        static EntityConnection CreateConnection(string connectionString)
        {
            
            string entityConnectionStringName = "RALDERIAEntities";
            // Throws NullReferenceException if "RALDERIAEntities" is missing from the configuration.
            var entityConnectionString = ConfigurationManager.ConnectionStrings[entityConnectionStringName].ConnectionString;
            
            var entityConnectionStringBuilder = new EntityConnectionStringBuilder(entityConnectionString);

            // The provider's own connection is built from the provider invariant name and inner
            // connection string.
            var providerConnection = DbProviderFactories.GetFactory(entityConnectionStringBuilder.Provider).CreateConnection();
            providerConnection.ConnectionString = entityConnectionStringBuilder.ProviderConnectionString;

            

            // Only the metadata workspace of this connection is used. The database connection
            // itself always comes from the fixed "RALDERIAEntities" entry, so the named entry
            // contributes just its model description.
            EntityConnection connection = new EntityConnection(ConfigurationManager.ConnectionStrings[connectionString].ConnectionString);
            return new EntityConnection(connection.GetMetadataWorkspace(), providerConnection);
            

        }
    }
}

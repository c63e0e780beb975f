/*
 * Builds an ObjectContext whose EntityConnection pairs one configured entry's model metadata with
 * a store connection from the fixed "EDIFVSCMSEntities" entry; the second constructor uses a
 * caller-supplied connection instead.
 */
using System.Configuration;
using System.Data.Common;
using System.Data.EntityClient;
using System.Data.Objects;

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    public class BaseContext : ObjectContext
    {
        public BaseContext(string nameOrConnectionString, string defaultContainerName)
            : base(CreateConnection(nameOrConnectionString), defaultContainerName)
        { }
        public BaseContext(EntityConnection ec, string defaultContainerName)
            : base(ec, defaultContainerName)
        { }
        
        /// <summary>
        /// The argument is used as a configuration entry name, not a raw connection string, and
        /// only its metadata is kept.
        /// </summary>
        private static EntityConnection CreateConnection(string connectionString)
        {
            string connectionBaseStringName = "EDIFVSCMSEntities";
            EntityConnectionStringBuilder entityStringBuilder = new EntityConnectionStringBuilder(ConfigurationManager.ConnectionStrings[connectionBaseStringName].ConnectionString);
            // Provider and database always come from the fixed entry, whatever name is passed.
            DbConnection sqlConnection = DbProviderFactories.GetFactory(entityStringBuilder.Provider).CreateConnection();
            sqlConnection.ConnectionString = entityStringBuilder.ProviderConnectionString;
            EntityConnection yourEntityConnection = new EntityConnection(ConfigurationManager.ConnectionStrings[connectionString].ConnectionString);
            return new EntityConnection(yourEntityConnection.GetMetadataWorkspace(), sqlConnection);
        }
    }
}

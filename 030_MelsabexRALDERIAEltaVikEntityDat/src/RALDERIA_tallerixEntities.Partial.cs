/*
 * Builds the context from the default named connection, a caller-supplied connection string, or an
 * existing EntityConnection, always against the same container and with lazy loading on.
 */
using System.Data.EntityClient;
using Melsabex.RALDERIA.EltaVik.Entity;

namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{

    public partial class RALDERIA_tallerix_Entities : BaseContext
    {
        public const string ConnectionString = "RALDERIA_tallerix_Entities";
        public const string ContainerName = "RALDERIA_tallerix_Entities";

        public RALDERIA_tallerix_Entities()
            : base(ConnectionString, ContainerName)
        {
            // Related entities then load on first navigation-property access, so the context must
            // stay open while they are read.
            ContextOptions.LazyLoadingEnabled = true;
        }

        public RALDERIA_tallerix_Entities(string connectionString)
            : base(connectionString, ContainerName)
        {
            ContextOptions.LazyLoadingEnabled = true;
        }

        public RALDERIA_tallerix_Entities(EntityConnection connection) : base(connection, ContainerName)
        {
            ContextOptions.LazyLoadingEnabled = true;
        }
    }

}

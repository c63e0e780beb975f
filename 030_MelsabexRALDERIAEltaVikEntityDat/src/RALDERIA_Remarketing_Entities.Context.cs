/*
 * Wraps an Entity Framework object context for the remarketing model. The three constructors
 * differ only in how the connection is supplied, and each turns on lazy loading. The one method
 * turns a nullable id into a typed parameter, runs the remarketing_spGetColorByID function import
 * and returns its rows.
 */
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using System.Data.EntityClient;
    using System.Data.Metadata.Edm;
    using System.Xml.Serialization;
using Melsabex.RALDERIA.EltaVik.Entity;

    public class RALDERIA_Remarketing_Entities : BaseContext
    {
        /// <summary>
        /// The constructors repeat this text as literals instead of reading these constants, so
        /// editing a constant alone changes nothing they pass to the base.
        /// </summary>
        public const string ConnectionString = "RALDERIA_Remarketing_Entities";
        public const string ContainerName = "RALDERIA_Remarketing_Entities";

        public RALDERIA_Remarketing_Entities()
            : base("RALDERIA_Remarketing_Entities", "RALDERIA_Remarketing_Entities")
        {
            ContextOptions.LazyLoadingEnabled = true;
        }

        public RALDERIA_Remarketing_Entities(string connectionString)
            : base(connectionString, "RALDERIA_Remarketing_Entities")
        {
            ContextOptions.LazyLoadingEnabled = true;
        }

        public RALDERIA_Remarketing_Entities(EntityConnection connection)
            : base(connection, "RALDERIA_Remarketing_Entities")
        {
            ContextOptions.LazyLoadingEnabled = true;
        }

        public ObjectResult<remarketing_spGetColorByID_Result> remarketing_spGetColorByID(Nullable<int> cID)
        {
            ObjectParameter cIDParameter;
            if (cID.HasValue)
            {
                cIDParameter = new ObjectParameter("cID", cID);
            }
            else
            {
                // With no id, a value-less parameter typed int is still built, so the function is
                // called with NULL for cID.
                cIDParameter = new ObjectParameter("cID", typeof(int));
            }

            return base.ExecuteFunction<remarketing_spGetColorByID_Result>("remarketing_spGetColorByID", cIDParameter);
        }

    }
}

/*
 * Wraps an Entity Framework object context for the RFID model. The three constructors differ only
 * in how the connection is supplied, and each turns on lazy loading. The one method turns a
 * nullable flag into a typed parameter, runs the RFID_spStatusSelectAll function import and
 * returns its rows.
 */
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using System.Data.EntityClient;
    using System.Data.Metadata.Edm;
    using System.Xml.Serialization;
using Melsabex.RALDERIA.EltaVik.Entity;

    public class RALDERIA_RFID_Entities : BaseContext
    {
        /// <summary>
        /// The constructors repeat this text as literals instead of reading these constants, so
        /// editing a constant alone changes nothing they pass to the base.
        /// </summary>
        public const string ConnectionString = "RALDERIA_RFID_Entities";
        public const string ContainerName = "RALDERIA_RFID_Entities";

        public RALDERIA_RFID_Entities()
            : base("RALDERIA_RFID_Entities", "RALDERIA_RFID_Entities")
        {
            ContextOptions.LazyLoadingEnabled = true;
        }

        public RALDERIA_RFID_Entities(string connectionString)
            : base(connectionString, "RALDERIA_RFID_Entities")
        {
            ContextOptions.LazyLoadingEnabled = true;
        }

        public RALDERIA_RFID_Entities(EntityConnection connection)
            : base(connection, "RALDERIA_RFID_Entities")
        {
            ContextOptions.LazyLoadingEnabled = true;
        }

        public ObjectResult<RFID_spStatusSelectAll_Result> RFID_spStatusSelectAll(Nullable<bool> showInactive)
        {
            ObjectParameter showInactiveParameter;
            if (showInactive.HasValue)
            {
                showInactiveParameter = new ObjectParameter("ShowInactive", showInactive);
            }
            else
            {
                // A null flag still yields a parameter, typed bool with no value, so the function
                // receives a database NULL.
                showInactiveParameter = new ObjectParameter("ShowInactive", typeof(bool));
            }

            return base.ExecuteFunction<RFID_spStatusSelectAll_Result>("RFID_spStatusSelectAll", showInactiveParameter);
        }
    }
}

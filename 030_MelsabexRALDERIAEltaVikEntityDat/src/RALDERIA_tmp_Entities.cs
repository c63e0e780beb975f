/*
 * Exposes a set of location-mapping stored procedures through an Entity Framework object context,
 * with one method per procedure. Each method turns its arguments into named ObjectParameter values
 * and passes them, with the function import name, to ExecuteFunction, which runs the procedure and
 * returns an ObjectResult. The three constructors differ only in how the connection is supplied,
 * and all of them enable lazy loading.
 */
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    using Melsabex.RALDERIA.EltaVik.Entity;

    public class RALDERIA_tmp_Entities : BaseContext
    {
        public const string ConnectionString = "RALDERIA_tmp_Entities";
        public const string ContainerName = "RALDERIA_tmp_Entities";

        /// <summary>
        /// The connection string name and the container name are both "RALDERIA_tmp_Entities" and
        /// must match the configuration entry and the model container.
        /// </summary>
        public RALDERIA_tmp_Entities()
            : base("RALDERIA_tmp_Entities", "RALDERIA_tmp_Entities")
        {
			// Lazy loading lets related entities load on first access, without explicit Load
			// calls. Every constructor sets it, so a new constructor should too.
			this.ContextOptions.LazyLoadingEnabled = true;
        }

        public RALDERIA_tmp_Entities(string connectionString)
            : base(connectionString, "RALDERIA_tmp_Entities")
        {
			this.ContextOptions.LazyLoadingEnabled = true;
        }

        /// <summary>
        /// Takes an existing EntityConnection instead of a name, while the container name stays
        /// fixed.
        /// </summary>
        public RALDERIA_tmp_Entities(System.Data.EntityClient.EntityConnection connection)
            : base(connection, "RALDERIA_tmp_Entities")
        {
			this.ContextOptions.LazyLoadingEnabled = true;
        }


        /// <summary>
        /// A null masterLocationID still produces a parameter: the typeof(int) overload declares it
        /// without a value, so the procedure receives NULL. For example, 5 sends MasterLocationID =
        /// 5, and null sends MasterLocationID = NULL typed as int.
        /// </summary>
        public ObjectResult<tmp_spLocationsFetchMappings_Result> tmp_spLocationsFetchMappings(Nullable<int> masterLocationID)
        {
            var masterLocationIDParameter = masterLocationID.HasValue ?
                new ObjectParameter("MasterLocationID", masterLocationID) :
                new ObjectParameter("MasterLocationID", typeof(int));

            // The string must equal the function import name in the model, and the parameter names
            // must match those the import declares. The returned ObjectResult can be enumerated
            // only once.
            return this.ExecuteFunction<tmp_spLocationsFetchMappings_Result>("tmp_spLocationsFetchMappings", masterLocationIDParameter);
        }
    
        public ObjectResult<tmp_spLocationsFetchMasterLocations_Result> tmp_spLocationsFetchMasterLocations()
        {
            return this.ExecuteFunction<tmp_spLocationsFetchMasterLocations_Result>("tmp_spLocationsFetchMasterLocations");
        }
    
        public ObjectResult<tmp_spLocationsFetchUnmapped_Result> tmp_spLocationsFetchUnmapped()
        {
            return this.ExecuteFunction<tmp_spLocationsFetchUnmapped_Result>("tmp_spLocationsFetchUnmapped");
        }
    
        /// <summary>
        /// A null locationName is handled like the nullable IDs and becomes a typed string
        /// parameter without a value. Results are read as nullable decimal values.
        /// </summary>
        public ObjectResult<Nullable<decimal>> tmp_spMasterLocationInsert(Nullable<int> locationID, string locationName)
        {
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));

            var locationNameParameter = locationName != null ?
                new ObjectParameter("LocationName", locationName) :
                new ObjectParameter("LocationName", typeof(string));

            return this.ExecuteFunction<Nullable<decimal>>("tmp_spMasterLocationInsert", locationIDParameter, locationNameParameter);
        }
    
        public ObjectResult<Nullable<decimal>> tmp_spMasterLocationMapToLocation(Nullable<int> masterLocationID, Nullable<int> locationID)
        {
            var masterLocationIDParameter = masterLocationID.HasValue ?
                new ObjectParameter("MasterLocationID", masterLocationID) :
                new ObjectParameter("MasterLocationID", typeof(int));

            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));

            return this.ExecuteFunction<Nullable<decimal>>("tmp_spMasterLocationMapToLocation", masterLocationIDParameter, locationIDParameter);
        }
    
        /// <summary>
        /// Delete and RemoveMapping return nullable int values, while insert and map return
        /// nullable decimal, so callers must read them as a different type.
        /// </summary>
        public ObjectResult<Nullable<int>> tmp_spMasterLocationDelete(Nullable<int> masterLocationID)
        {
            var masterLocationIDParameter = masterLocationID.HasValue ?
                new ObjectParameter("MasterLocationID", masterLocationID) :
                new ObjectParameter("MasterLocationID", typeof(int));

            return this.ExecuteFunction<Nullable<int>>("tmp_spMasterLocationDelete", masterLocationIDParameter);
        }
    
        public ObjectResult<Nullable<int>> tmp_spMasterLocationRemoveMapping(Nullable<int> masterLocationID, Nullable<int> locationID)
        {
            var masterLocationIDParameter = masterLocationID.HasValue ?
                new ObjectParameter("MasterLocationID", masterLocationID) :
                new ObjectParameter("MasterLocationID", typeof(int));

            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));

            return this.ExecuteFunction<Nullable<int>>("tmp_spMasterLocationRemoveMapping", masterLocationIDParameter, locationIDParameter);
        }
    }
}

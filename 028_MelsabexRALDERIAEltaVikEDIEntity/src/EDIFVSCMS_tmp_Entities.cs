/*
 * Wraps a single count-insert procedure behind a context that is built from the configured name, a
 * connection string or an existing EntityConnection, always with the same container name and lazy
 * loading on. The method sends a partner id and a record count as named parameters, with nulls
 * typed but valueless, and returns the procedure's nullable int results.
 */
using System;
using System.Data.EntityClient;
using System.Data.SqlClient;
using System.Data.Objects;
using System.Data.Objects.DataClasses;
using System.Xml.Serialization;
using Melsabex.RALDERIA.EltaVik.EDI.Entity;

namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    #region Contexts
    
    /// <summary>
    /// No Metadata Documentation available.
    /// </summary>
    public class EDIFVSCMS_tmp_Entities : BaseContext
    {
        /// <summary>
        /// The default constructor passes this name to the base so that the connection entry is
        /// looked up in configuration.
        /// </summary>
        public const string ConnectionString = "EDIFVSCMS_tmp_Entities";
        public const string ContainerName = "EDIFVSCMS_tmp_Entities";

        #region Constructors
    
        /// <summary>
        /// Initializes a new EDIFVSCMS_tmp_Entities object using the connection string found in the 'EDIFVSCMS_tmp_Entities' section of the application configuration file.
        /// </summary>
        public EDIFVSCMS_tmp_Entities() : base(ConnectionString, ContainerName)
        {
            // Every constructor sets lazy loading itself, so a new constructor must repeat this
            // line.
            this.ContextOptions.LazyLoadingEnabled = true;
        }
    
        /// <summary>
        /// Initialize a new EDIFVSCMS_tmp_Entities object.
        /// </summary>
        public EDIFVSCMS_tmp_Entities(string connectionString) : base(connectionString, ContainerName)
        {
            this.ContextOptions.LazyLoadingEnabled = true;
        }
    
        /// <summary>
        /// Initialize a new EDIFVSCMS_tmp_Entities object.
        /// </summary>
        public EDIFVSCMS_tmp_Entities(EntityConnection connection) : base(connection, ContainerName)
        {
            this.ContextOptions.LazyLoadingEnabled = true;
        }

        #endregion

        #region Methods
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public ObjectResult<Nullable<int>> spParnterCountInsert(Nullable<int> eDIPartnerID, Nullable<int> recordCount)
        {
            // The name passed to ExecuteFunction must match the model's function import name
            // exactly, spelling included.
            ObjectParameter eDIPartnerIDParameter;
            if (eDIPartnerID.HasValue)
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", eDIPartnerID);
            }
            else
            {
                eDIPartnerIDParameter = new ObjectParameter("EDIPartnerID", typeof(int));
            }
    
            ObjectParameter recordCountParameter;
            if (recordCount.HasValue)
            {
                recordCountParameter = new ObjectParameter("RecordCount", recordCount);
            }
            else
            {
                // A null count is sent as a typed NULL, not as zero.
                recordCountParameter = new ObjectParameter("RecordCount", typeof(int));
            }
    
            return base.ExecuteFunction<Nullable<int>>("spParnterCountInsert", eDIPartnerIDParameter, recordCountParameter);
        }

        #endregion
    }
    

    #endregion

}

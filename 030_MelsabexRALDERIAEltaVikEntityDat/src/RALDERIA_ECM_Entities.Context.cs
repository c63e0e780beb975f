/*
 * Exposes the ECM stored procedures as typed methods on a context built over BaseContext. Each
 * method turns its arguments into named ObjectParameter values and passes them, with the function
 * import name, to the inherited ExecuteFunction. A null argument becomes a parameter that carries
 * only a CLR type, so the procedure still receives a typed null. Every constructor enables lazy
 * loading, so instances behave alike however they are built.
 */
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using System.Data.EntityClient;
    using Melsabex.RALDERIA.EltaVik.Entity;
    
    public class RALDERIA_ECM_Entities : BaseContext
    {
        /// <summary>
        /// Holds the same literal the constructors pass, so renaming the connection entry or the
        /// container means changing both places.
        /// </summary>
        public const  string ConnectionString = "RALDERIA_ECM_Entities";
        public const  string ContainerName = "RALDERIA_ECM_Entities";
    
        #region Constructors
    
        /// <summary>
        /// The base constructor runs first, so lazy loading is set on an already initialised
        /// context.
        /// </summary>
        public RALDERIA_ECM_Entities()
            : base("RALDERIA_ECM_Entities", "RALDERIA_ECM_Entities")
        {
            ContextOptions.LazyLoadingEnabled = true;
        }
    
        public RALDERIA_ECM_Entities(string connectionString)
            : base(connectionString, "RALDERIA_ECM_Entities")
        {
            ContextOptions.LazyLoadingEnabled = true;
        }
    
        public RALDERIA_ECM_Entities(EntityConnection connection)
            : base(connection, "RALDERIA_ECM_Entities")
        {
            ContextOptions.LazyLoadingEnabled = true;
        }
    
        #endregion

        #region Function Imports


        /// <summary>
        /// Passing 42 sends VehicleID = 42, while passing null sends a VehicleID parameter typed
        /// int with no value. Parameters bind by name, so the string must match the procedure's
        /// parameter. The returned ObjectResult can be enumerated only once.
        /// </summary>
        public ObjectResult<ECM_spVehicleBatchXrefFetchByVehicleID_Result> ECM_spVehicleBatchXrefFetchByVehicleID(Nullable<int> vehicleID)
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


            return ExecuteFunction<ECM_spVehicleBatchXrefFetchByVehicleID_Result>("ECM_spVehicleBatchXrefFetchByVehicleID", vehicleIDParameter);

        }


        /// <summary>
        /// Each argument is converted on its own, so either may be null without affecting the
        /// other. Results arrive as nullable decimals, one per returned row.
        /// </summary>
        public ObjectResult<Nullable<decimal>> ECM_spVehicleBatchXrefInsert(Nullable<int> vehicleID, Nullable<int> batchID)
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


            ObjectParameter batchIDParameter;

            if (batchID.HasValue)
            {

                batchIDParameter = new ObjectParameter("BatchID", batchID);

            }

            else
            {

                batchIDParameter = new ObjectParameter("BatchID", typeof(int));

            }


            return ExecuteFunction<Nullable<decimal>>("ECM_spVehicleBatchXrefInsert", vehicleIDParameter, batchIDParameter);

        }


        /// <summary>
        /// Only null becomes a typed string null; an empty string is passed through as a value.
        /// </summary>
        public ObjectResult<ECM_spVehicleBatchXrefFetchByVIN_Result> ECM_spVehicleBatchXrefFetchByVIN(string vIN)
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


            return ExecuteFunction<ECM_spVehicleBatchXrefFetchByVIN_Result>("ECM_spVehicleBatchXrefFetchByVIN", vINParameter);

        }


        /// <summary>
        /// Uses the same single-key pattern as the vehicle fetch, keyed on ReportID.
        /// </summary>
        public ObjectResult<ecm_sp21ReportFileXRefFetchByReportID_Result> ecm_sp21ReportFileXRefFetchByReportID(Nullable<int> reportID)
        {

            ObjectParameter reportIDParameter;

            if (reportID.HasValue)
            {

                reportIDParameter = new ObjectParameter("ReportID", reportID);

            }

            else
            {

                reportIDParameter = new ObjectParameter("ReportID", typeof(int));

            }


            return ExecuteFunction<ecm_sp21ReportFileXRefFetchByReportID_Result>("ecm_sp21ReportFileXRefFetchByReportID", reportIDParameter);

        }


        /// <summary>
        /// A null InspectionID still runs the procedure, with a typed int null as its key.
        /// </summary>
        public ObjectResult<ecm_sp21ReportFileXRefFetchByInspectionID_Result> ecm_sp21ReportFileXRefFetchByInspectionID(Nullable<int> inspectionID)
        {

            ObjectParameter inspectionIDParameter;

            if (inspectionID.HasValue)
            {

                inspectionIDParameter = new ObjectParameter("InspectionID", inspectionID);

            }

            else
            {

                inspectionIDParameter = new ObjectParameter("InspectionID", typeof(int));

            }


            return ExecuteFunction<ecm_sp21ReportFileXRefFetchByInspectionID_Result>("ecm_sp21ReportFileXRefFetchByInspectionID", inspectionIDParameter);

        }

        #endregion

    }

}

/*
 * Exposes the EDI stored procedures as typed methods on a context built over BaseContext, with the
 * same constructor set and lazy loading as the other contexts. Each method wraps every argument in
 * a named ObjectParameter, sending a typed null when the argument is null. It then calls the
 * inherited ExecuteFunction with the function import name. Methods return either row types or
 * nullable ints. Two parallel sets of claim and customer methods exist, one with Talvedex in the
 * name and one without, and matching methods in the two sets share the same parameter shapes.
 */
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using System.Data.EntityClient;
    using Melsabex.RALDERIA.EltaVik.Entity;
    
    /// <summary>
    /// The container name handed to the base must be the entity container that defines these
    /// function imports, or the ExecuteFunction names will not resolve.
    /// </summary>
    public class RALDERIA_edi_Entities : BaseContext
    {
        /// <summary>
        /// Holds the same literal the constructors pass, so keep the two in step when renaming.
        /// </summary>
        public const  string ConnectionString = "RALDERIA_edi_Entities";
        public const  string ContainerName = "RALDERIA_edi_Entities";
    
        #region Constructors
    
        /// <summary>
        /// Uses the literal as both the connection string and the container name. It then enables
        /// lazy loading so navigation properties load on first access.
        /// </summary>
        public RALDERIA_edi_Entities()
            : base("RALDERIA_edi_Entities", "RALDERIA_edi_Entities")
        {
            ContextOptions.LazyLoadingEnabled = true;
        }
    
        /// <summary>
        /// Keeps the container fixed while letting the caller choose the connection string.
        /// </summary>
        public RALDERIA_edi_Entities(string connectionString)
            : base(connectionString, "RALDERIA_edi_Entities")
        {
            ContextOptions.LazyLoadingEnabled = true;
        }
    
        /// <summary>
        /// Builds on an already created EntityConnection rather than a string.
        /// </summary>
        public RALDERIA_edi_Entities(EntityConnection connection)
            : base(connection, "RALDERIA_edi_Entities")
        {
            ContextOptions.LazyLoadingEnabled = true;
        }
    
        #endregion

        #region Function Imports


        /// <summary>
        /// Customer 7 sends CustomerID = 7. Null sends a typed int null, and the procedure decides
        /// how to treat it.
        /// </summary>
        public ObjectResult<edi_spTalvedex926HeaderAckFetchUnsent_Result> edi_spTalvedex926HeaderAckFetchUnsent(Nullable<int> customerID)
        {

            ObjectParameter customerIDParameter;

            if (customerID.HasValue)
            {

                customerIDParameter = new ObjectParameter("CustomerID", customerID);

            }

            else
            {

                customerIDParameter = new ObjectParameter("CustomerID", typeof(int));

            }


            return ExecuteFunction<edi_spTalvedex926HeaderAckFetchUnsent_Result>("edi_spTalvedex926HeaderAckFetchUnsent", customerIDParameter);

        }


        /// <summary>
        /// Uses the same customer-keyed shape as the acknowledgement fetch, calling the header
        /// procedure instead.
        /// </summary>
        public ObjectResult<edi_spTalvedex926HeaderFetchUnsent_Result> edi_spTalvedex926HeaderFetchUnsent(Nullable<int> customerID)
        {

            ObjectParameter customerIDParameter;

            if (customerID.HasValue)
            {

                customerIDParameter = new ObjectParameter("CustomerID", customerID);

            }

            else
            {

                customerIDParameter = new ObjectParameter("CustomerID", typeof(int));

            }


            return ExecuteFunction<edi_spTalvedex926HeaderFetchUnsent_Result>("edi_spTalvedex926HeaderFetchUnsent", customerIDParameter);

        }


        /// <summary>
        /// Returns a single-column result of nullable ints. The caller must enumerate it to read
        /// the value, and can do so only once.
        /// </summary>
        public ObjectResult<Nullable<int>> edi_spTalvedex926StageAckDateUpdate(Nullable<int> claimID)
        {

            ObjectParameter claimIDParameter;

            if (claimID.HasValue)
            {

                claimIDParameter = new ObjectParameter("ClaimID", claimID);

            }

            else
            {

                claimIDParameter = new ObjectParameter("ClaimID", typeof(int));

            }


            return ExecuteFunction<Nullable<int>>("edi_spTalvedex926StageAckDateUpdate", claimIDParameter);

        }


        /// <summary>
        /// Uses the same claim-keyed update shape as the acknowledgement date update.
        /// </summary>
        public ObjectResult<Nullable<int>> edi_spTalvedex926StageDateUpdate(Nullable<int> claimID)
        {

            ObjectParameter claimIDParameter;

            if (claimID.HasValue)
            {

                claimIDParameter = new ObjectParameter("ClaimID", claimID);

            }

            else
            {

                claimIDParameter = new ObjectParameter("ClaimID", typeof(int));

            }


            return ExecuteFunction<Nullable<int>>("edi_spTalvedex926StageDateUpdate", claimIDParameter);

        }


        /// <summary>
        /// ClaimID and ErrorMessage are converted independently. A null message goes as a typed
        /// string null, while an empty message goes as an empty value.
        /// </summary>
        public ObjectResult<Nullable<int>> edi_spTalvedex926StageErrorUpdate(Nullable<int> claimID, string errorMessage)
        {

            ObjectParameter claimIDParameter;

            if (claimID.HasValue)
            {

                claimIDParameter = new ObjectParameter("ClaimID", claimID);

            }

            else
            {

                claimIDParameter = new ObjectParameter("ClaimID", typeof(int));

            }


            ObjectParameter errorMessageParameter;

            if (errorMessage != null)
            {

                errorMessageParameter = new ObjectParameter("ErrorMessage", errorMessage);

            }

            else
            {

                errorMessageParameter = new ObjectParameter("ErrorMessage", typeof(string));

            }


            return ExecuteFunction<Nullable<int>>("edi_spTalvedex926StageErrorUpdate", claimIDParameter, errorMessageParameter);

        }


        /// <summary>
        /// Fetches detail rows for one claim; a null ClaimID still executes the procedure.
        /// </summary>
        public ObjectResult<edi_spTalvedex926DetailFetchByClaimID_Result> edi_spTalvedex926DetailFetchByClaimID(Nullable<int> claimID)
        {

            ObjectParameter claimIDParameter;

            if (claimID.HasValue)
            {

                claimIDParameter = new ObjectParameter("ClaimID", claimID);

            }

            else
            {

                claimIDParameter = new ObjectParameter("ClaimID", typeof(int));

            }


            return ExecuteFunction<edi_spTalvedex926DetailFetchByClaimID_Result>("edi_spTalvedex926DetailFetchByClaimID", claimIDParameter);

        }


        /// <summary>
        /// Takes no arguments, so ExecuteFunction is called with the function name alone and no
        /// parameters.
        /// </summary>
        public ObjectResult<edi_spBelviriaBillableLoadVehicleFetchUnprocessedRows_Result> edi_spBelviriaBillableLoadVehicleFetchUnprocessedRows()
        {

            return ExecuteFunction<edi_spBelviriaBillableLoadVehicleFetchUnprocessedRows_Result>("edi_spBelviriaBillableLoadVehicleFetchUnprocessedRows");

        }


        /// <summary>
        /// A null stagedDate is sent typed as DateTime, so the parameter keeps its date type even
        /// with no value. A null loadVehicleID is handled the same way, typed as int.
        /// </summary>
        public ObjectResult<Nullable<int>> edi_spBelviriaBillableLoadVehicleUpdateCopiedToAccountingDate(Nullable<int> loadVehicleID, Nullable<System.DateTime> stagedDate)
        {

            ObjectParameter loadVehicleIDParameter;

            if (loadVehicleID.HasValue)
            {

                loadVehicleIDParameter = new ObjectParameter("LoadVehicleID", loadVehicleID);

            }

            else
            {

                loadVehicleIDParameter = new ObjectParameter("LoadVehicleID", typeof(int));

            }


            ObjectParameter stagedDateParameter;

            if (stagedDate.HasValue)
            {

                stagedDateParameter = new ObjectParameter("StagedDate", stagedDate);

            }

            else
            {

                stagedDateParameter = new ObjectParameter("StagedDate", typeof(System.DateTime));

            }


            return ExecuteFunction<Nullable<int>>("edi_spBelviriaBillableLoadVehicleUpdateCopiedToAccountingDate", loadVehicleIDParameter, stagedDateParameter);

        }


        /// <summary>
        /// Both shipper parts are strings, so only null, not empty, becomes a typed null. The count
        /// comes back as a nullable int row.
        /// </summary>
        public ObjectResult<Nullable<int>> edi_spTalvedexShippingDocumentSelectVINCountOnShipper(string shipperPrefix, string shipperNumber)
        {

            ObjectParameter shipperPrefixParameter;

            if (shipperPrefix != null)
            {

                shipperPrefixParameter = new ObjectParameter("ShipperPrefix", shipperPrefix);

            }

            else
            {

                shipperPrefixParameter = new ObjectParameter("ShipperPrefix", typeof(string));

            }


            ObjectParameter shipperNumberParameter;

            if (shipperNumber != null)
            {

                shipperNumberParameter = new ObjectParameter("ShipperNumber", shipperNumber);

            }

            else
            {

                shipperNumberParameter = new ObjectParameter("ShipperNumber", typeof(string));

            }


            return ExecuteFunction<Nullable<int>>("edi_spTalvedexShippingDocumentSelectVINCountOnShipper", shipperPrefixParameter, shipperNumberParameter);

        }


        /// <summary>
        /// Keyed on CustomerID like the other unsent fetches in this context; null is sent as a
        /// typed int null.
        /// </summary>
        public ObjectResult<edi_spVehicleEventStageForShipmentPaperingFetch_Result> edi_spVehicleEventStageForShipmentPaperingFetch(Nullable<int> customerID)
        {

            ObjectParameter customerIDParameter;

            if (customerID.HasValue)
            {

                customerIDParameter = new ObjectParameter("CustomerID", customerID);

            }

            else
            {

                customerIDParameter = new ObjectParameter("CustomerID", typeof(int));

            }


            return ExecuteFunction<edi_spVehicleEventStageForShipmentPaperingFetch_Result>("edi_spVehicleEventStageForShipmentPaperingFetch", customerIDParameter);

        }


        /// <summary>
        /// Takes one VehicleEventID. Parameters are matched by name, so renaming it here without
        /// changing the procedure breaks the call.
        /// </summary>
        public ObjectResult<Nullable<int>> edi_spVehicleEventStageForShipmentPaperingUpdateEDIDateSent(Nullable<int> vehicleEventID)
        {

            ObjectParameter vehicleEventIDParameter;

            if (vehicleEventID.HasValue)
            {

                vehicleEventIDParameter = new ObjectParameter("VehicleEventID", vehicleEventID);

            }

            else
            {

                vehicleEventIDParameter = new ObjectParameter("VehicleEventID", typeof(int));

            }


            return ExecuteFunction<Nullable<int>>("edi_spVehicleEventStageForShipmentPaperingUpdateEDIDateSent", vehicleEventIDParameter);

        }


        /// <summary>
        /// Counterpart of the Talvedex detail fetch, calling a different procedure with the same
        /// ClaimID parameter and its own result type.
        /// </summary>
        public ObjectResult<edi_sp926DetailFetchByClaimID_Result> edi_sp926DetailFetchByClaimID(Nullable<int> claimID)
        {

            ObjectParameter claimIDParameter;

            if (claimID.HasValue)
            {

                claimIDParameter = new ObjectParameter("ClaimID", claimID);

            }

            else
            {

                claimIDParameter = new ObjectParameter("ClaimID", typeof(int));

            }


            return ExecuteFunction<edi_sp926DetailFetchByClaimID_Result>("edi_sp926DetailFetchByClaimID", claimIDParameter);

        }


        /// <summary>
        /// Has the same shape as the Talvedex acknowledgement fetch but calls the procedure without
        /// that prefix.
        /// </summary>
        public ObjectResult<edi_sp926HeaderAckFetchUnsent_Result> edi_sp926HeaderAckFetchUnsent(Nullable<int> customerID)
        {

            ObjectParameter customerIDParameter;

            if (customerID.HasValue)
            {

                customerIDParameter = new ObjectParameter("CustomerID", customerID);

            }

            else
            {

                customerIDParameter = new ObjectParameter("CustomerID", typeof(int));

            }


            return ExecuteFunction<edi_sp926HeaderAckFetchUnsent_Result>("edi_sp926HeaderAckFetchUnsent", customerIDParameter);

        }


        /// <summary>
        /// Customer-keyed header fetch whose parameter handling is identical to its Talvedex
        /// counterpart.
        /// </summary>
        public ObjectResult<edi_sp926HeaderFetchUnsent_Result> edi_sp926HeaderFetchUnsent(Nullable<int> customerID)
        {

            ObjectParameter customerIDParameter;

            if (customerID.HasValue)
            {

                customerIDParameter = new ObjectParameter("CustomerID", customerID);

            }

            else
            {

                customerIDParameter = new ObjectParameter("CustomerID", typeof(int));

            }


            return ExecuteFunction<edi_sp926HeaderFetchUnsent_Result>("edi_sp926HeaderFetchUnsent", customerIDParameter);

        }


        /// <summary>
        /// Claim-keyed update returning nullable ints, mirroring the Talvedex acknowledgement date
        /// update.
        /// </summary>
        public ObjectResult<Nullable<int>> edi_sp926StageAckDateUpdate(Nullable<int> claimID)
        {

            ObjectParameter claimIDParameter;

            if (claimID.HasValue)
            {

                claimIDParameter = new ObjectParameter("ClaimID", claimID);

            }

            else
            {

                claimIDParameter = new ObjectParameter("ClaimID", typeof(int));

            }


            return ExecuteFunction<Nullable<int>>("edi_sp926StageAckDateUpdate", claimIDParameter);

        }


        /// <summary>
        /// Mirrors the Talvedex stage date update for the unprefixed procedure.
        /// </summary>
        public ObjectResult<Nullable<int>> edi_sp926StageDateUpdate(Nullable<int> claimID)
        {

            ObjectParameter claimIDParameter;

            if (claimID.HasValue)
            {

                claimIDParameter = new ObjectParameter("ClaimID", claimID);

            }

            else
            {

                claimIDParameter = new ObjectParameter("ClaimID", typeof(int));

            }


            return ExecuteFunction<Nullable<int>>("edi_sp926StageDateUpdate", claimIDParameter);

        }


        /// <summary>
        /// Two-argument error update in which each argument falls back to a typed null separately.
        /// </summary>
        public ObjectResult<Nullable<int>> edi_sp926StageErrorUpdate(Nullable<int> claimID, string errorMessage)
        {

            ObjectParameter claimIDParameter;

            if (claimID.HasValue)
            {

                claimIDParameter = new ObjectParameter("ClaimID", claimID);

            }

            else
            {

                claimIDParameter = new ObjectParameter("ClaimID", typeof(int));

            }


            ObjectParameter errorMessageParameter;

            if (errorMessage != null)
            {

                errorMessageParameter = new ObjectParameter("ErrorMessage", errorMessage);

            }

            else
            {

                errorMessageParameter = new ObjectParameter("ErrorMessage", typeof(string));

            }


            return ExecuteFunction<Nullable<int>>("edi_sp926StageErrorUpdate", claimIDParameter, errorMessageParameter);

        }


        /// <summary>
        /// Load-keyed fetch: LoadID 15 sends LoadID = 15, and null sends a typed int null.
        /// </summary>
        public ObjectResult<edi_spLoadFetchOutgateVehicleEvents_Result> edi_spLoadFetchOutgateVehicleEvents(Nullable<int> loadID)
        {

            ObjectParameter loadIDParameter;

            if (loadID.HasValue)
            {

                loadIDParameter = new ObjectParameter("LoadID", loadID);

            }

            else
            {

                loadIDParameter = new ObjectParameter("LoadID", typeof(int));

            }


            return ExecuteFunction<edi_spLoadFetchOutgateVehicleEvents_Result>("edi_spLoadFetchOutgateVehicleEvents", loadIDParameter);

        }


        /// <summary>
        /// Uses the same LoadID handling as the outgate fetch but returns its own row type.
        /// </summary>
        public ObjectResult<edi_spLoadFetchPutVINonLoadVehicleEventsByLoadID_Result> edi_spLoadFetchPutVINonLoadVehicleEventsByLoadID(Nullable<int> loadID)
        {

            ObjectParameter loadIDParameter;

            if (loadID.HasValue)
            {

                loadIDParameter = new ObjectParameter("LoadID", loadID);

            }

            else
            {

                loadIDParameter = new ObjectParameter("LoadID", typeof(int));

            }


            return ExecuteFunction<edi_spLoadFetchPutVINonLoadVehicleEventsByLoadID_Result>("edi_spLoadFetchPutVINonLoadVehicleEventsByLoadID", loadIDParameter);

        }

        #endregion

    }

}

/*
 * Exposes database stored functions as typed C# methods on an Entity Framework object context.
 * Each method turns its arguments into ObjectParameter objects, one per argument, and passes them
 * with the function name to ExecuteFunction. That call returns an ObjectResult holding either
 * generated result rows or nullable scalars. A null string, or a nullable without a value, becomes
 * a typed parameter with no value; anything else is passed through unchanged, with no checks or
 * conversion in this class. The constructors all switch lazy loading on and fix the container
 * name, differing only in how the connection is supplied, and nothing here enforces an order
 * between calls.
 */
using System;
using System.Data.EntityClient;
using System.Data.Objects;

namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    #region Contexts
    
    /// <summary>
    /// Object context whose default container is set to RALDERIA_DVO_Entities by every constructor.
    /// The function-import wrappers below rely on the base class for ExecuteFunction, connection
    /// handling and ContextOptions. The methods share no state of their own beyond the context
    /// itself, so each call stands alone.
    /// </summary>
    public class RALDERIA_DVO_Entities : BaseContext
    {
        /// <summary>
        /// Holds the same text that the parameterless constructor passes as a literal for its
        /// connection argument. The constructors do not read this constant, so renaming the
        /// connection means editing both places.
        /// </summary>
        public const string ConnectionString = "RALDERIA_DVO_Entities";
        /// <summary>
        /// Matches the container name that each constructor passes to the base class as a literal.
        /// Entity sets are resolved inside this container, so this constant and the literals have
        /// to stay equal.
        /// </summary>
        public const string ContainerName = "RALDERIA_DVO_Entities";
    
        #region Constructors
    
        /// <summary>
        /// Initializes a new RALDERIA_DVO_Entities object using the 'RALDERIA_DVO_Entities' connection.
        /// </summary>
        public RALDERIA_DVO_Entities() : base("RALDERIA_DVO_Entities", "RALDERIA_DVO_Entities")
        {
            // With lazy loading on, navigation properties of entities tracked by this context load
            // on first access, which needs the context to still be undisposed. All three
            // constructors set this, so no instance built through them starts with it off.
            this.ContextOptions.LazyLoadingEnabled = true;
        }
    
        /// <summary>
        /// Initialize a new RALDERIA_DVO_Entities object.
        /// </summary>
        public RALDERIA_DVO_Entities(string connectionString) : base(connectionString, "RALDERIA_DVO_Entities")
        {
            // connectionString is handed to the base context unchanged. The container name stays
            // fixed so entity sets still resolve against RALDERIA_DVO_Entities.
            this.ContextOptions.LazyLoadingEnabled = true;
        }
    
        /// <summary>
        /// Initialize a new RALDERIA_DVO_Entities object.
        /// </summary>
        public RALDERIA_DVO_Entities(EntityConnection connection) : base(connection, "RALDERIA_DVO_Entities")
        {
            // Sets the same lazy loading option as the other constructors. Here the caller
            // supplies an already built EntityConnection instead of a name or a connection string.
            this.ContextOptions.LazyLoadingEnabled = true;
        }
        #endregion

        #region Function Imports
        /// <summary>
        /// Runs the stored function with one string argument and returns its rows as
        /// dvo_spGetDVOVehiclesFromDVOVehicleIDs_Result objects. The list text is forwarded as is:
        /// this method neither parses nor validates it, so a malformed value can only be rejected
        /// inside the database. The returned ObjectResult can be enumerated only once, so a caller
        /// that needs the rows twice should copy them first, for example with ToList.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dvo_spGetDVOVehiclesFromDVOVehicleIDs_Result> dvo_spGetDVOVehiclesFromDVOVehicleIDs(string xMLIntList)
        {
            // Declared without an initial value; both branches below assign it, which the
            // compiler's definite-assignment rule requires before it is used at the return.
            ObjectParameter xMLIntListParameter;
            // Only null counts as a missing value. An empty string is not null, so it is sent as
            // an ordinary string value.
            if (xMLIntList != null)
            {
                xMLIntListParameter = new ObjectParameter("XMLIntList", xMLIntList);
            }
            else
            {
                // A parameter built from a type rather than a value has no value set, so the
                // function receives a null that still carries the string type.
                xMLIntListParameter = new ObjectParameter("XMLIntList", typeof(string));
            }
    
            // The function name must match a function import declared in the model, and the
            // parameter name XMLIntList must match that import's declared parameter. A mismatch
            // shows up at run time, not at compile time.
            return ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.dvo_spGetDVOVehiclesFromDVOVehicleIDs_Result>("dvo_spGetDVOVehiclesFromDVOVehicleIDs", xMLIntListParameter);
        }

        /// <summary>
        /// Sends an ID list plus six optional fields to the update function and returns whatever
        /// nullable ints it yields. Each argument goes through the same null test, so a caller can
        /// leave any field null and the function receives a typed null for it. For example,
        /// repairsCompleted = null and railRampCode = "X" send repairsCompleted with no value and
        /// railRampCode with the value X. Whether a null leaves a column unchanged or clears it is
        /// decided by the stored function, not here.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spUpdateMiscDataOnDVOVehiclesInIDList(string xMLIntList, string postRepairSignOff, Nullable<global::System.DateTime> repairsCompleted, Nullable<global::System.DateTime> initialInspectionRequested, string repairInspectionNotes, string damageDescriptionApparentCause, string railRampCode)
        {
            ObjectParameter xMLIntListParameter;
            if (xMLIntList != null)
            {
                xMLIntListParameter = new ObjectParameter("XMLIntList", xMLIntList);
            }
            else
            {
                xMLIntListParameter = new ObjectParameter("XMLIntList", typeof(string));
            }
    
            ObjectParameter postRepairSignOffParameter;
            if (postRepairSignOff != null)
            {
                postRepairSignOffParameter = new ObjectParameter("postRepairSignOff", postRepairSignOff);
            }
            else
            {
                postRepairSignOffParameter = new ObjectParameter("postRepairSignOff", typeof(string));
            }
    
            ObjectParameter repairsCompletedParameter;
            // HasValue is the test for nullable arguments. When it is true, passing the
            // Nullable<DateTime> as object boxes the underlying DateTime, so the parameter carries
            // the date itself.
            if (repairsCompleted.HasValue)
            {
                repairsCompletedParameter = new ObjectParameter("repairsCompleted", repairsCompleted);
            }
            else
            {
                repairsCompletedParameter = new ObjectParameter("repairsCompleted", typeof(global::System.DateTime));
            }
    
            ObjectParameter initialInspectionRequestedParameter;
            if (initialInspectionRequested.HasValue)
            {
                initialInspectionRequestedParameter = new ObjectParameter("initialInspectionRequested", initialInspectionRequested);
            }
            else
            {
                initialInspectionRequestedParameter = new ObjectParameter("initialInspectionRequested", typeof(global::System.DateTime));
            }
    
            ObjectParameter repairInspectionNotesParameter;
            if (repairInspectionNotes != null)
            {
                repairInspectionNotesParameter = new ObjectParameter("repairInspectionNotes", repairInspectionNotes);
            }
            else
            {
                repairInspectionNotesParameter = new ObjectParameter("repairInspectionNotes", typeof(string));
            }
    
            ObjectParameter damageDescriptionApparentCauseParameter;
            if (damageDescriptionApparentCause != null)
            {
                damageDescriptionApparentCauseParameter = new ObjectParameter("damageDescriptionApparentCause", damageDescriptionApparentCause);
            }
            else
            {
                damageDescriptionApparentCauseParameter = new ObjectParameter("damageDescriptionApparentCause", typeof(string));
            }
    
            ObjectParameter railRampCodeParameter;
            if (railRampCode != null)
            {
                railRampCodeParameter = new ObjectParameter("railRampCode", railRampCode);
            }
            else
            {
                railRampCodeParameter = new ObjectParameter("railRampCode", typeof(string));
            }
    
            // The ObjectResult<Nullable<int>> holds scalar rows. Reading it with FirstOrDefault
            // gives null both when no row comes back and when the row holds a null, so those two
            // cases cannot be told apart that way.
            return ExecuteFunction<Nullable<int>>("dvo_spUpdateMiscDataOnDVOVehiclesInIDList", xMLIntListParameter, postRepairSignOffParameter, repairsCompletedParameter, initialInspectionRequestedParameter, repairInspectionNotesParameter, damageDescriptionApparentCauseParameter, railRampCodeParameter);
        }

        /// <summary>
        /// Looks up customers through the stored function by a name string and returns
        /// dvo_spGetCustomerByName_Result rows. Any matching rule, such as exact or partial, lives
        /// in the function. A null name is sent as a typed null, and an empty string is sent as an
        /// empty value.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dvo_spGetCustomerByName_Result> dvo_spGetCustomerByName(string name)
        {
            ObjectParameter nameParameter;
            if (name != null)
            {
                nameParameter = new ObjectParameter("name", name);
            }
            else
            {
                nameParameter = new ObjectParameter("name", typeof(string));
            }
    
            return ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.dvo_spGetCustomerByName_Result>("dvo_spGetCustomerByName", nameParameter);
        }

        /// <summary>
        /// Passes up to three identifiers to the match function, each one optional. For example,
        /// dvoVehicleID = 5 with the other two null sends dvoVehicleID with the value 5, and
        /// vehicleID and externalAssignmentGuid as typed int and Guid nulls. How the function
        /// combines the three, and what it returns when all are null, is not decided in this
        /// method.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dvo_spGetDVOVehicleMatch_Result> dvo_spGetDVOVehicleMatch(Nullable<int> dvoVehicleID, Nullable<int> vehicleID, Nullable<global::System.Guid> externalAssignmentGuid)
        {
            ObjectParameter dvoVehicleIDParameter;
            if (dvoVehicleID.HasValue)
            {
                dvoVehicleIDParameter = new ObjectParameter("dvoVehicleID", dvoVehicleID);
            }
            else
            {
                // A missing ID is sent as a typed int null, not as zero. A caller that wants zero
                // must pass 0 explicitly, which HasValue then reports as present.
                dvoVehicleIDParameter = new ObjectParameter("dvoVehicleID", typeof(int));
            }
    
            ObjectParameter vehicleIDParameter;
            if (vehicleID.HasValue)
            {
                vehicleIDParameter = new ObjectParameter("vehicleID", vehicleID);
            }
            else
            {
                vehicleIDParameter = new ObjectParameter("vehicleID", typeof(int));
            }
    
            ObjectParameter externalAssignmentGuidParameter;
            // Guid arguments follow the same rule as ints. Only a Nullable without a value becomes
            // a typed null; any Guid that is present is sent as a value.
            if (externalAssignmentGuid.HasValue)
            {
                externalAssignmentGuidParameter = new ObjectParameter("externalAssignmentGuid", externalAssignmentGuid);
            }
            else
            {
                externalAssignmentGuidParameter = new ObjectParameter("externalAssignmentGuid", typeof(global::System.Guid));
            }
    
            return ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.dvo_spGetDVOVehicleMatch_Result>("dvo_spGetDVOVehicleMatch", dvoVehicleIDParameter, vehicleIDParameter, externalAssignmentGuidParameter);
        }

        /// <summary>
        /// Maps a damage category string to category rows through the stored function. The string
        /// is passed untouched, so any trimming or case handling happens in the database rather
        /// than here.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dvo_spGetDVOCategoryFromDamageCategory_Result> dvo_spGetDVOCategoryFromDamageCategory(string damageCategory)
        {
            ObjectParameter damageCategoryParameter;
            if (damageCategory != null)
            {
                damageCategoryParameter = new ObjectParameter("damageCategory", damageCategory);
            }
            else
            {
                damageCategoryParameter = new ObjectParameter("damageCategory", typeof(string));
            }
    
            return ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.dvo_spGetDVOCategoryFromDamageCategory_Result>("dvo_spGetDVOCategoryFromDamageCategory", damageCategoryParameter);
        }

        /// <summary>
        /// Sends one vehicle's identifier and nine optional fields to the update function and
        /// returns its nullable int rows. Amounts such as initialTotalEstimate and
        /// initialDisclosableValue travel as strings here, so number formatting is the caller's job
        /// and no numeric check happens before the call. repairingDealer and rampLocationID are
        /// ints in this method, while dvo_spICMSCommandPreDispatchInsert takes repairingDealer as a
        /// string, so values moving between the two need converting.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spUpdateDVOVehicleRecord(Nullable<int> dvoVehicleID, Nullable<int> categoryID, string repairsAuthorized, Nullable<global::System.DateTime> initialInspectionCompleteDate, string initialTotalEstimate, string initialDisclosableValue, Nullable<global::System.DateTime> initialInspectionRequested, string apparentCause, Nullable<int> repairingDealer, Nullable<int> rampLocationID)
        {
            ObjectParameter dvoVehicleIDParameter;
            // dvoVehicleID is nullable like every other argument, so a call without it still
            // reaches the database. Nothing in this method insists on an identifier.
            if (dvoVehicleID.HasValue)
            {
                dvoVehicleIDParameter = new ObjectParameter("dvoVehicleID", dvoVehicleID);
            }
            else
            {
                dvoVehicleIDParameter = new ObjectParameter("dvoVehicleID", typeof(int));
            }
    
            ObjectParameter categoryIDParameter;
            if (categoryID.HasValue)
            {
                categoryIDParameter = new ObjectParameter("categoryID", categoryID);
            }
            else
            {
                categoryIDParameter = new ObjectParameter("categoryID", typeof(int));
            }
    
            ObjectParameter repairsAuthorizedParameter;
            if (repairsAuthorized != null)
            {
                repairsAuthorizedParameter = new ObjectParameter("repairsAuthorized", repairsAuthorized);
            }
            else
            {
                repairsAuthorizedParameter = new ObjectParameter("repairsAuthorized", typeof(string));
            }
    
            ObjectParameter initialInspectionCompleteDateParameter;
            if (initialInspectionCompleteDate.HasValue)
            {
                initialInspectionCompleteDateParameter = new ObjectParameter("initialInspectionCompleteDate", initialInspectionCompleteDate);
            }
            else
            {
                initialInspectionCompleteDateParameter = new ObjectParameter("initialInspectionCompleteDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter initialTotalEstimateParameter;
            if (initialTotalEstimate != null)
            {
                initialTotalEstimateParameter = new ObjectParameter("initialTotalEstimate", initialTotalEstimate);
            }
            else
            {
                initialTotalEstimateParameter = new ObjectParameter("initialTotalEstimate", typeof(string));
            }
    
            ObjectParameter initialDisclosableValueParameter;
            if (initialDisclosableValue != null)
            {
                initialDisclosableValueParameter = new ObjectParameter("initialDisclosableValue", initialDisclosableValue);
            }
            else
            {
                initialDisclosableValueParameter = new ObjectParameter("initialDisclosableValue", typeof(string));
            }
    
            ObjectParameter initialInspectionRequestedParameter;
            if (initialInspectionRequested.HasValue)
            {
                initialInspectionRequestedParameter = new ObjectParameter("initialInspectionRequested", initialInspectionRequested);
            }
            else
            {
                initialInspectionRequestedParameter = new ObjectParameter("initialInspectionRequested", typeof(global::System.DateTime));
            }
    
            ObjectParameter apparentCauseParameter;
            if (apparentCause != null)
            {
                apparentCauseParameter = new ObjectParameter("apparentCause", apparentCause);
            }
            else
            {
                apparentCauseParameter = new ObjectParameter("apparentCause", typeof(string));
            }
    
            ObjectParameter repairingDealerParameter;
            if (repairingDealer.HasValue)
            {
                repairingDealerParameter = new ObjectParameter("repairingDealer", repairingDealer);
            }
            else
            {
                repairingDealerParameter = new ObjectParameter("repairingDealer", typeof(int));
            }
    
            ObjectParameter rampLocationIDParameter;
            if (rampLocationID.HasValue)
            {
                rampLocationIDParameter = new ObjectParameter("rampLocationID", rampLocationID);
            }
            else
            {
                rampLocationIDParameter = new ObjectParameter("rampLocationID", typeof(int));
            }
    
            // Each ObjectParameter carries its own name, and that name must match a parameter of
            // the function import. The list here simply follows the order of the method signature.
            return ExecuteFunction<Nullable<int>>("dvo_spUpdateDVOVehicleRecord", dvoVehicleIDParameter, categoryIDParameter, repairsAuthorizedParameter, initialInspectionCompleteDateParameter, initialTotalEstimateParameter, initialDisclosableValueParameter, initialInspectionRequestedParameter, apparentCauseParameter, repairingDealerParameter, rampLocationIDParameter);
        }

        /// <summary>
        /// Fetches file path rows for a pair of identifiers. Here the parameter names start with
        /// capitals (DVOVehicleID, FilePathID), unlike the dvoVehicleID used by other methods. Each
        /// name must therefore be copied exactly from this function's own import, not from a
        /// neighbouring method.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dvo_spDVOVehicleFilePathFetchByDVOVehicleIDAndFilePathID_Result> dvo_spDVOVehicleFilePathFetchByDVOVehicleIDAndFilePathID(Nullable<int> dVOVehicleID, Nullable<int> filePathID)
        {
            ObjectParameter dVOVehicleIDParameter;
            if (dVOVehicleID.HasValue)
            {
                dVOVehicleIDParameter = new ObjectParameter("DVOVehicleID", dVOVehicleID);
            }
            else
            {
                dVOVehicleIDParameter = new ObjectParameter("DVOVehicleID", typeof(int));
            }
    
            ObjectParameter filePathIDParameter;
            if (filePathID.HasValue)
            {
                filePathIDParameter = new ObjectParameter("FilePathID", filePathID);
            }
            else
            {
                filePathIDParameter = new ObjectParameter("FilePathID", typeof(int));
            }
    
            return ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.dvo_spDVOVehicleFilePathFetchByDVOVehicleIDAndFilePathID_Result>("dvo_spDVOVehicleFilePathFetchByDVOVehicleIDAndFilePathID", dVOVehicleIDParameter, filePathIDParameter);
        }

        /// <summary>
        /// Sends an ID list and a remark string to the function and returns its nullable int rows.
        /// Like dvo_spUpdateMiscDataOnDVOVehiclesInIDList, it takes the list as one XMLIntList
        /// string, so list text built for one method can be passed to the other. Neither method
        /// inspects that text.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spAddGeneralVINRemarkStringToDVOVehicle(string xMLIntList, string newRemarkString)
        {
            ObjectParameter xMLIntListParameter;
            if (xMLIntList != null)
            {
                xMLIntListParameter = new ObjectParameter("XMLIntList", xMLIntList);
            }
            else
            {
                xMLIntListParameter = new ObjectParameter("XMLIntList", typeof(string));
            }
    
            ObjectParameter newRemarkStringParameter;
            // A null remark is sent as a typed null rather than skipped. The function still runs
            // and decides what a missing remark means.
            if (newRemarkString != null)
            {
                newRemarkStringParameter = new ObjectParameter("newRemarkString", newRemarkString);
            }
            else
            {
                newRemarkStringParameter = new ObjectParameter("newRemarkString", typeof(string));
            }
    
            return ExecuteFunction<Nullable<int>>("dvo_spAddGeneralVINRemarkStringToDVOVehicle", xMLIntListParameter, newRemarkStringParameter);
        }

        /// <summary>
        /// Reads category rows for one category identifier. With categoryID null the function still
        /// runs, receiving a typed int null as CategoryID, and the result then depends wholly on
        /// how the function treats that null.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dvo_spGetDVOCategoryFromCategoryID_Result> dvo_spGetDVOCategoryFromCategoryID(Nullable<int> categoryID)
        {
            ObjectParameter categoryIDParameter;
            if (categoryID.HasValue)
            {
                categoryIDParameter = new ObjectParameter("CategoryID", categoryID);
            }
            else
            {
                categoryIDParameter = new ObjectParameter("CategoryID", typeof(int));
            }
    
            return ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.dvo_spGetDVOCategoryFromCategoryID_Result>("dvo_spGetDVOCategoryFromCategoryID", categoryIDParameter);
        }

        /// <summary>
        /// Wraps an insert function that takes a large set of vehicle record fields: fifty-two
        /// arguments, each turned into its own ObjectParameter and all passed in one call. Every
        /// argument is optional at this level. None is required, checked or defaulted, so a missing
        /// field reaches the function as a typed null and any required-field rule lives in the
        /// database. The returned nullable ints come from the function's result set.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spDVOVehicleInsertEF(Nullable<int> vehicleID, Nullable<int> rampLocationID, Nullable<int> categoryID, Nullable<int> dVOStatusID, string railCarNumber, string damageDescription, string apparentCause, Nullable<bool> damageBeforeUnload, string railCarrierAcknowledge, Nullable<bool> during, Nullable<bool> after, Nullable<bool> yardDamage, string rampOperatorAcknowledge, Nullable<int> repairingDealer, string repairOrderNumber, string formPerparedBy, string haulawayProNumber, string manager, Nullable<global::System.DateTime> initialInspectionRequested, string repairsAuthorized, Nullable<global::System.DateTime> initialInspectionCompletedDate, Nullable<global::System.DateTime> vehicleForwardedToRepairDate, Nullable<global::System.DateTime> repairsCompletedDate, Nullable<global::System.DateTime> returnedToRampDate, Nullable<global::System.DateTime> shippedDate, string copiesForwarded, string remarks, Nullable<int> carrier, string carrierSignature, Nullable<int> repairTypeID, string vehicleValue, Nullable<global::System.DateTime> auctionSoldDate, Nullable<int> auctionSiteID, string initialTotalEstimate, string initialDisclosableValue, string supplementalEstimate, string supplementalDisclosableValue, string repairStatus, string repairInspectionNotes, Nullable<bool> actofGod, Nullable<int> beginVehicleEventID, string preparedBy, Nullable<int> customerID, Nullable<global::System.DateTime> titleReceivedDate, Nullable<bool> supportsLossOfSaleClaim, Nullable<int> vehicleValueCurrencyID, Nullable<int> initialTotalEstimateCurrencyID, Nullable<int> initialDisclosableValueCurrencyID, Nullable<int> supplementalEstimateCurrencyID, Nullable<int> supplementalDisclosableValueCurrencyID, Nullable<global::System.DateTime> closedDate, Nullable<global::System.Guid> externalAssignmentGuid)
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
    
            ObjectParameter rampLocationIDParameter;
            if (rampLocationID.HasValue)
            {
                rampLocationIDParameter = new ObjectParameter("RampLocationID", rampLocationID);
            }
            else
            {
                rampLocationIDParameter = new ObjectParameter("RampLocationID", typeof(int));
            }
    
            ObjectParameter categoryIDParameter;
            if (categoryID.HasValue)
            {
                categoryIDParameter = new ObjectParameter("CategoryID", categoryID);
            }
            else
            {
                categoryIDParameter = new ObjectParameter("CategoryID", typeof(int));
            }
    
            ObjectParameter dVOStatusIDParameter;
            if (dVOStatusID.HasValue)
            {
                dVOStatusIDParameter = new ObjectParameter("DVOStatusID", dVOStatusID);
            }
            else
            {
                dVOStatusIDParameter = new ObjectParameter("DVOStatusID", typeof(int));
            }
    
            ObjectParameter railCarNumberParameter;
            if (railCarNumber != null)
            {
                railCarNumberParameter = new ObjectParameter("RailCarNumber", railCarNumber);
            }
            else
            {
                railCarNumberParameter = new ObjectParameter("RailCarNumber", typeof(string));
            }
    
            ObjectParameter damageDescriptionParameter;
            if (damageDescription != null)
            {
                damageDescriptionParameter = new ObjectParameter("DamageDescription", damageDescription);
            }
            else
            {
                damageDescriptionParameter = new ObjectParameter("DamageDescription", typeof(string));
            }
    
            ObjectParameter apparentCauseParameter;
            if (apparentCause != null)
            {
                apparentCauseParameter = new ObjectParameter("ApparentCause", apparentCause);
            }
            else
            {
                apparentCauseParameter = new ObjectParameter("ApparentCause", typeof(string));
            }
    
            ObjectParameter damageBeforeUnloadParameter;
            // Booleans are three-state at this boundary. True and false are both sent as values,
            // and only a Nullable<bool> without a value becomes a typed null, so false and unknown
            // stay distinct. The same holds for During, After, YardDamage, ActofGod and
            // SupportsLossOfSaleClaim below.
            if (damageBeforeUnload.HasValue)
            {
                damageBeforeUnloadParameter = new ObjectParameter("DamageBeforeUnload", damageBeforeUnload);
            }
            else
            {
                damageBeforeUnloadParameter = new ObjectParameter("DamageBeforeUnload", typeof(bool));
            }
    
            ObjectParameter railCarrierAcknowledgeParameter;
            if (railCarrierAcknowledge != null)
            {
                railCarrierAcknowledgeParameter = new ObjectParameter("RailCarrierAcknowledge", railCarrierAcknowledge);
            }
            else
            {
                railCarrierAcknowledgeParameter = new ObjectParameter("RailCarrierAcknowledge", typeof(string));
            }
    
            ObjectParameter duringParameter;
            if (during.HasValue)
            {
                duringParameter = new ObjectParameter("During", during);
            }
            else
            {
                duringParameter = new ObjectParameter("During", typeof(bool));
            }
    
            ObjectParameter afterParameter;
            if (after.HasValue)
            {
                afterParameter = new ObjectParameter("After", after);
            }
            else
            {
                afterParameter = new ObjectParameter("After", typeof(bool));
            }
    
            ObjectParameter yardDamageParameter;
            if (yardDamage.HasValue)
            {
                yardDamageParameter = new ObjectParameter("YardDamage", yardDamage);
            }
            else
            {
                yardDamageParameter = new ObjectParameter("YardDamage", typeof(bool));
            }
    
            ObjectParameter rampOperatorAcknowledgeParameter;
            if (rampOperatorAcknowledge != null)
            {
                rampOperatorAcknowledgeParameter = new ObjectParameter("RampOperatorAcknowledge", rampOperatorAcknowledge);
            }
            else
            {
                rampOperatorAcknowledgeParameter = new ObjectParameter("RampOperatorAcknowledge", typeof(string));
            }
    
            ObjectParameter repairingDealerParameter;
            if (repairingDealer.HasValue)
            {
                repairingDealerParameter = new ObjectParameter("RepairingDealer", repairingDealer);
            }
            else
            {
                repairingDealerParameter = new ObjectParameter("RepairingDealer", typeof(int));
            }
    
            ObjectParameter repairOrderNumberParameter;
            if (repairOrderNumber != null)
            {
                repairOrderNumberParameter = new ObjectParameter("RepairOrderNumber", repairOrderNumber);
            }
            else
            {
                repairOrderNumberParameter = new ObjectParameter("RepairOrderNumber", typeof(string));
            }
    
            ObjectParameter formPerparedByParameter;
            // The parameter name FormPerparedBy must stay letter for letter as the function import
            // declares it. A separate preparedBy argument is sent under PreparedBy, so the two are
            // distinct parameters.
            if (formPerparedBy != null)
            {
                formPerparedByParameter = new ObjectParameter("FormPerparedBy", formPerparedBy);
            }
            else
            {
                formPerparedByParameter = new ObjectParameter("FormPerparedBy", typeof(string));
            }
    
            ObjectParameter haulawayProNumberParameter;
            if (haulawayProNumber != null)
            {
                haulawayProNumberParameter = new ObjectParameter("HaulawayProNumber", haulawayProNumber);
            }
            else
            {
                haulawayProNumberParameter = new ObjectParameter("HaulawayProNumber", typeof(string));
            }
    
            ObjectParameter managerParameter;
            if (manager != null)
            {
                managerParameter = new ObjectParameter("Manager", manager);
            }
            else
            {
                managerParameter = new ObjectParameter("Manager", typeof(string));
            }
    
            ObjectParameter initialInspectionRequestedParameter;
            if (initialInspectionRequested.HasValue)
            {
                initialInspectionRequestedParameter = new ObjectParameter("InitialInspectionRequested", initialInspectionRequested);
            }
            else
            {
                initialInspectionRequestedParameter = new ObjectParameter("InitialInspectionRequested", typeof(global::System.DateTime));
            }
    
            ObjectParameter repairsAuthorizedParameter;
            if (repairsAuthorized != null)
            {
                repairsAuthorizedParameter = new ObjectParameter("RepairsAuthorized", repairsAuthorized);
            }
            else
            {
                repairsAuthorizedParameter = new ObjectParameter("RepairsAuthorized", typeof(string));
            }
    
            ObjectParameter initialInspectionCompletedDateParameter;
            if (initialInspectionCompletedDate.HasValue)
            {
                initialInspectionCompletedDateParameter = new ObjectParameter("InitialInspectionCompletedDate", initialInspectionCompletedDate);
            }
            else
            {
                initialInspectionCompletedDateParameter = new ObjectParameter("InitialInspectionCompletedDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter vehicleForwardedToRepairDateParameter;
            if (vehicleForwardedToRepairDate.HasValue)
            {
                vehicleForwardedToRepairDateParameter = new ObjectParameter("VehicleForwardedToRepairDate", vehicleForwardedToRepairDate);
            }
            else
            {
                vehicleForwardedToRepairDateParameter = new ObjectParameter("VehicleForwardedToRepairDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter repairsCompletedDateParameter;
            if (repairsCompletedDate.HasValue)
            {
                repairsCompletedDateParameter = new ObjectParameter("RepairsCompletedDate", repairsCompletedDate);
            }
            else
            {
                repairsCompletedDateParameter = new ObjectParameter("RepairsCompletedDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter returnedToRampDateParameter;
            if (returnedToRampDate.HasValue)
            {
                returnedToRampDateParameter = new ObjectParameter("ReturnedToRampDate", returnedToRampDate);
            }
            else
            {
                returnedToRampDateParameter = new ObjectParameter("ReturnedToRampDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter shippedDateParameter;
            if (shippedDate.HasValue)
            {
                shippedDateParameter = new ObjectParameter("ShippedDate", shippedDate);
            }
            else
            {
                shippedDateParameter = new ObjectParameter("ShippedDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter copiesForwardedParameter;
            if (copiesForwarded != null)
            {
                copiesForwardedParameter = new ObjectParameter("CopiesForwarded", copiesForwarded);
            }
            else
            {
                copiesForwardedParameter = new ObjectParameter("CopiesForwarded", typeof(string));
            }
    
            ObjectParameter remarksParameter;
            if (remarks != null)
            {
                remarksParameter = new ObjectParameter("Remarks", remarks);
            }
            else
            {
                remarksParameter = new ObjectParameter("Remarks", typeof(string));
            }
    
            ObjectParameter carrierParameter;
            if (carrier.HasValue)
            {
                carrierParameter = new ObjectParameter("Carrier", carrier);
            }
            else
            {
                carrierParameter = new ObjectParameter("Carrier", typeof(int));
            }
    
            ObjectParameter carrierSignatureParameter;
            if (carrierSignature != null)
            {
                carrierSignatureParameter = new ObjectParameter("CarrierSignature", carrierSignature);
            }
            else
            {
                carrierSignatureParameter = new ObjectParameter("CarrierSignature", typeof(string));
            }
    
            ObjectParameter repairTypeIDParameter;
            if (repairTypeID.HasValue)
            {
                repairTypeIDParameter = new ObjectParameter("RepairTypeID", repairTypeID);
            }
            else
            {
                repairTypeIDParameter = new ObjectParameter("RepairTypeID", typeof(int));
            }
    
            ObjectParameter vehicleValueParameter;
            // Money amounts such as VehicleValue and the estimate fields are strings in this
            // method, each paired with its own currency ID argument further down. The amount and
            // its currency travel separately, and nothing here checks that an amount has a
            // currency or that a currency has an amount.
            if (vehicleValue != null)
            {
                vehicleValueParameter = new ObjectParameter("VehicleValue", vehicleValue);
            }
            else
            {
                vehicleValueParameter = new ObjectParameter("VehicleValue", typeof(string));
            }
    
            ObjectParameter auctionSoldDateParameter;
            if (auctionSoldDate.HasValue)
            {
                auctionSoldDateParameter = new ObjectParameter("AuctionSoldDate", auctionSoldDate);
            }
            else
            {
                auctionSoldDateParameter = new ObjectParameter("AuctionSoldDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter auctionSiteIDParameter;
            if (auctionSiteID.HasValue)
            {
                auctionSiteIDParameter = new ObjectParameter("AuctionSiteID", auctionSiteID);
            }
            else
            {
                auctionSiteIDParameter = new ObjectParameter("AuctionSiteID", typeof(int));
            }
    
            ObjectParameter initialTotalEstimateParameter;
            if (initialTotalEstimate != null)
            {
                initialTotalEstimateParameter = new ObjectParameter("InitialTotalEstimate", initialTotalEstimate);
            }
            else
            {
                initialTotalEstimateParameter = new ObjectParameter("InitialTotalEstimate", typeof(string));
            }
    
            ObjectParameter initialDisclosableValueParameter;
            if (initialDisclosableValue != null)
            {
                initialDisclosableValueParameter = new ObjectParameter("InitialDisclosableValue", initialDisclosableValue);
            }
            else
            {
                initialDisclosableValueParameter = new ObjectParameter("InitialDisclosableValue", typeof(string));
            }
    
            ObjectParameter supplementalEstimateParameter;
            if (supplementalEstimate != null)
            {
                supplementalEstimateParameter = new ObjectParameter("SupplementalEstimate", supplementalEstimate);
            }
            else
            {
                supplementalEstimateParameter = new ObjectParameter("SupplementalEstimate", typeof(string));
            }
    
            ObjectParameter supplementalDisclosableValueParameter;
            if (supplementalDisclosableValue != null)
            {
                supplementalDisclosableValueParameter = new ObjectParameter("SupplementalDisclosableValue", supplementalDisclosableValue);
            }
            else
            {
                supplementalDisclosableValueParameter = new ObjectParameter("SupplementalDisclosableValue", typeof(string));
            }
    
            ObjectParameter repairStatusParameter;
            if (repairStatus != null)
            {
                repairStatusParameter = new ObjectParameter("RepairStatus", repairStatus);
            }
            else
            {
                repairStatusParameter = new ObjectParameter("RepairStatus", typeof(string));
            }
    
            ObjectParameter repairInspectionNotesParameter;
            if (repairInspectionNotes != null)
            {
                repairInspectionNotesParameter = new ObjectParameter("RepairInspectionNotes", repairInspectionNotes);
            }
            else
            {
                repairInspectionNotesParameter = new ObjectParameter("RepairInspectionNotes", typeof(string));
            }
    
            ObjectParameter actofGodParameter;
            if (actofGod.HasValue)
            {
                actofGodParameter = new ObjectParameter("ActofGod", actofGod);
            }
            else
            {
                actofGodParameter = new ObjectParameter("ActofGod", typeof(bool));
            }
    
            ObjectParameter beginVehicleEventIDParameter;
            if (beginVehicleEventID.HasValue)
            {
                beginVehicleEventIDParameter = new ObjectParameter("BeginVehicleEventID", beginVehicleEventID);
            }
            else
            {
                beginVehicleEventIDParameter = new ObjectParameter("BeginVehicleEventID", typeof(int));
            }
    
            ObjectParameter preparedByParameter;
            if (preparedBy != null)
            {
                preparedByParameter = new ObjectParameter("PreparedBy", preparedBy);
            }
            else
            {
                preparedByParameter = new ObjectParameter("PreparedBy", typeof(string));
            }
    
            ObjectParameter customerIDParameter;
            if (customerID.HasValue)
            {
                customerIDParameter = new ObjectParameter("CustomerID", customerID);
            }
            else
            {
                customerIDParameter = new ObjectParameter("CustomerID", typeof(int));
            }
    
            ObjectParameter titleReceivedDateParameter;
            if (titleReceivedDate.HasValue)
            {
                titleReceivedDateParameter = new ObjectParameter("TitleReceivedDate", titleReceivedDate);
            }
            else
            {
                titleReceivedDateParameter = new ObjectParameter("TitleReceivedDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter supportsLossOfSaleClaimParameter;
            if (supportsLossOfSaleClaim.HasValue)
            {
                supportsLossOfSaleClaimParameter = new ObjectParameter("SupportsLossOfSaleClaim", supportsLossOfSaleClaim);
            }
            else
            {
                supportsLossOfSaleClaimParameter = new ObjectParameter("SupportsLossOfSaleClaim", typeof(bool));
            }
    
            ObjectParameter vehicleValueCurrencyIDParameter;
            // Five currency IDs follow, one for each string amount: VehicleValue,
            // InitialTotalEstimate, InitialDisclosableValue, SupplementalEstimate and
            // SupplementalDisclosableValue. For example, vehicleValue = "1000" with
            // vehicleValueCurrencyID = null sends the amount as text together with a typed int
            // null for its currency.
            if (vehicleValueCurrencyID.HasValue)
            {
                vehicleValueCurrencyIDParameter = new ObjectParameter("VehicleValueCurrencyID", vehicleValueCurrencyID);
            }
            else
            {
                vehicleValueCurrencyIDParameter = new ObjectParameter("VehicleValueCurrencyID", typeof(int));
            }
    
            ObjectParameter initialTotalEstimateCurrencyIDParameter;
            if (initialTotalEstimateCurrencyID.HasValue)
            {
                initialTotalEstimateCurrencyIDParameter = new ObjectParameter("InitialTotalEstimateCurrencyID", initialTotalEstimateCurrencyID);
            }
            else
            {
                initialTotalEstimateCurrencyIDParameter = new ObjectParameter("InitialTotalEstimateCurrencyID", typeof(int));
            }
    
            ObjectParameter initialDisclosableValueCurrencyIDParameter;
            if (initialDisclosableValueCurrencyID.HasValue)
            {
                initialDisclosableValueCurrencyIDParameter = new ObjectParameter("InitialDisclosableValueCurrencyID", initialDisclosableValueCurrencyID);
            }
            else
            {
                initialDisclosableValueCurrencyIDParameter = new ObjectParameter("InitialDisclosableValueCurrencyID", typeof(int));
            }
    
            ObjectParameter supplementalEstimateCurrencyIDParameter;
            if (supplementalEstimateCurrencyID.HasValue)
            {
                supplementalEstimateCurrencyIDParameter = new ObjectParameter("SupplementalEstimateCurrencyID", supplementalEstimateCurrencyID);
            }
            else
            {
                supplementalEstimateCurrencyIDParameter = new ObjectParameter("SupplementalEstimateCurrencyID", typeof(int));
            }
    
            ObjectParameter supplementalDisclosableValueCurrencyIDParameter;
            if (supplementalDisclosableValueCurrencyID.HasValue)
            {
                supplementalDisclosableValueCurrencyIDParameter = new ObjectParameter("SupplementalDisclosableValueCurrencyID", supplementalDisclosableValueCurrencyID);
            }
            else
            {
                supplementalDisclosableValueCurrencyIDParameter = new ObjectParameter("SupplementalDisclosableValueCurrencyID", typeof(int));
            }
    
            ObjectParameter closedDateParameter;
            if (closedDate.HasValue)
            {
                closedDateParameter = new ObjectParameter("ClosedDate", closedDate);
            }
            else
            {
                closedDateParameter = new ObjectParameter("ClosedDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter externalAssignmentGuidParameter;
            // ExternalAssignmentGuid is a Guid argument, as also accepted by
            // dvo_spGetDVOVehicleMatch and dvo_spUpdateDVOVehicleExternalAssignmentGuid. Those
            // methods use the lower-case name externalAssignmentGuid; here the name starts with a
            // capital, matching this import.
            if (externalAssignmentGuid.HasValue)
            {
                externalAssignmentGuidParameter = new ObjectParameter("ExternalAssignmentGuid", externalAssignmentGuid);
            }
            else
            {
                externalAssignmentGuidParameter = new ObjectParameter("ExternalAssignmentGuid", typeof(global::System.Guid));
            }
    
            // All fifty-two parameters go into a single ExecuteFunction call. Adding a field means
            // adding a parameter block above and an entry here, and the function import must
            // declare it too, otherwise the call fails at run time.
            return ExecuteFunction<Nullable<int>>("dvo_spDVOVehicleInsertEF", vehicleIDParameter, rampLocationIDParameter, categoryIDParameter, dVOStatusIDParameter, railCarNumberParameter, damageDescriptionParameter, apparentCauseParameter, damageBeforeUnloadParameter, railCarrierAcknowledgeParameter, duringParameter, afterParameter, yardDamageParameter, rampOperatorAcknowledgeParameter, repairingDealerParameter, repairOrderNumberParameter, formPerparedByParameter, haulawayProNumberParameter, managerParameter, initialInspectionRequestedParameter, repairsAuthorizedParameter, initialInspectionCompletedDateParameter, vehicleForwardedToRepairDateParameter, repairsCompletedDateParameter, returnedToRampDateParameter, shippedDateParameter, copiesForwardedParameter, remarksParameter, carrierParameter, carrierSignatureParameter, repairTypeIDParameter, vehicleValueParameter, auctionSoldDateParameter, auctionSiteIDParameter, initialTotalEstimateParameter, initialDisclosableValueParameter, supplementalEstimateParameter, supplementalDisclosableValueParameter, repairStatusParameter, repairInspectionNotesParameter, actofGodParameter, beginVehicleEventIDParameter, preparedByParameter, customerIDParameter, titleReceivedDateParameter, supportsLossOfSaleClaimParameter, vehicleValueCurrencyIDParameter, initialTotalEstimateCurrencyIDParameter, initialDisclosableValueCurrencyIDParameter, supplementalEstimateCurrencyIDParameter, supplementalDisclosableValueCurrencyIDParameter, closedDateParameter, externalAssignmentGuidParameter);
        }

        /// <summary>
        /// Sends a command type, vehicle, customer and a flat set of descriptive fields (vehicle
        /// details, location address, dates, notes) to the pre-dispatch insert function, and
        /// returns its nullable int rows. All twenty-eight arguments are optional. Unlike
        /// dvo_spDVOVehicleInsertEF, InitialTotalEstimate is a Nullable&lt;decimal&gt; here and
        /// RepairingDealer is a string, so callers copying values from one method to the other must
        /// convert them.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spICMSCommandPreDispatchInsert(Nullable<int> iCMSCommandTypeID, Nullable<int> dVOVehicleID, Nullable<int> customerID, Nullable<global::System.DateTime> initialInspectionRequested, string damageCategoryField, string repairsAuthorizedBy, Nullable<global::System.DateTime> inspectedDate, Nullable<decimal> initialTotalEstimate, string repairingDealer, string railRampCode, string railRampLocation, string railRampState, string vIN, string year, string make, string model, string color, string vehicleLocationName, string vehicleLocationAddress1, string vehicleLocationAddress2, string vehicleLocationCity, string vehicleLocationState, string vehicleLocationZip, Nullable<global::System.DateTime> dateOfLoss, string damageDescriptionApparentCause, string postRepairSignOffPerson, Nullable<global::System.DateTime> completedDate, string repairInspectionNotes)
        {
            ObjectParameter iCMSCommandTypeIDParameter;
            if (iCMSCommandTypeID.HasValue)
            {
                iCMSCommandTypeIDParameter = new ObjectParameter("ICMSCommandTypeID", iCMSCommandTypeID);
            }
            else
            {
                iCMSCommandTypeIDParameter = new ObjectParameter("ICMSCommandTypeID", typeof(int));
            }
    
            ObjectParameter dVOVehicleIDParameter;
            if (dVOVehicleID.HasValue)
            {
                dVOVehicleIDParameter = new ObjectParameter("DVOVehicleID", dVOVehicleID);
            }
            else
            {
                dVOVehicleIDParameter = new ObjectParameter("DVOVehicleID", typeof(int));
            }
    
            ObjectParameter customerIDParameter;
            if (customerID.HasValue)
            {
                customerIDParameter = new ObjectParameter("CustomerID", customerID);
            }
            else
            {
                customerIDParameter = new ObjectParameter("CustomerID", typeof(int));
            }
    
            ObjectParameter initialInspectionRequestedParameter;
            if (initialInspectionRequested.HasValue)
            {
                initialInspectionRequestedParameter = new ObjectParameter("InitialInspectionRequested", initialInspectionRequested);
            }
            else
            {
                initialInspectionRequestedParameter = new ObjectParameter("InitialInspectionRequested", typeof(global::System.DateTime));
            }
    
            ObjectParameter damageCategoryFieldParameter;
            if (damageCategoryField != null)
            {
                damageCategoryFieldParameter = new ObjectParameter("DamageCategoryField", damageCategoryField);
            }
            else
            {
                damageCategoryFieldParameter = new ObjectParameter("DamageCategoryField", typeof(string));
            }
    
            ObjectParameter repairsAuthorizedByParameter;
            if (repairsAuthorizedBy != null)
            {
                repairsAuthorizedByParameter = new ObjectParameter("RepairsAuthorizedBy", repairsAuthorizedBy);
            }
            else
            {
                repairsAuthorizedByParameter = new ObjectParameter("RepairsAuthorizedBy", typeof(string));
            }
    
            ObjectParameter inspectedDateParameter;
            if (inspectedDate.HasValue)
            {
                inspectedDateParameter = new ObjectParameter("InspectedDate", inspectedDate);
            }
            else
            {
                inspectedDateParameter = new ObjectParameter("InspectedDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter initialTotalEstimateParameter;
            // A decimal estimate is passed exactly as given; for example, 1250.50m is sent as
            // 1250.50. This method does no rounding, so any scale limit applies in the database.
            if (initialTotalEstimate.HasValue)
            {
                initialTotalEstimateParameter = new ObjectParameter("InitialTotalEstimate", initialTotalEstimate);
            }
            else
            {
                initialTotalEstimateParameter = new ObjectParameter("InitialTotalEstimate", typeof(decimal));
            }
    
            ObjectParameter repairingDealerParameter;
            if (repairingDealer != null)
            {
                repairingDealerParameter = new ObjectParameter("RepairingDealer", repairingDealer);
            }
            else
            {
                repairingDealerParameter = new ObjectParameter("RepairingDealer", typeof(string));
            }
    
            ObjectParameter railRampCodeParameter;
            if (railRampCode != null)
            {
                railRampCodeParameter = new ObjectParameter("RailRampCode", railRampCode);
            }
            else
            {
                railRampCodeParameter = new ObjectParameter("RailRampCode", typeof(string));
            }
    
            ObjectParameter railRampLocationParameter;
            if (railRampLocation != null)
            {
                railRampLocationParameter = new ObjectParameter("RailRampLocation", railRampLocation);
            }
            else
            {
                railRampLocationParameter = new ObjectParameter("RailRampLocation", typeof(string));
            }
    
            ObjectParameter railRampStateParameter;
            if (railRampState != null)
            {
                railRampStateParameter = new ObjectParameter("RailRampState", railRampState);
            }
            else
            {
                railRampStateParameter = new ObjectParameter("RailRampState", typeof(string));
            }
    
            ObjectParameter vINParameter;
            if (vIN != null)
            {
                vINParameter = new ObjectParameter("VIN", vIN);
            }
            else
            {
                vINParameter = new ObjectParameter("VIN", typeof(string));
            }
    
            ObjectParameter yearParameter;
            // Year is a string parameter, so a value such as "2012" is sent as text, and nothing
            // here checks that it is numeric. Make, Model and Color follow the same plain string
            // rule.
            if (year != null)
            {
                yearParameter = new ObjectParameter("Year", year);
            }
            else
            {
                yearParameter = new ObjectParameter("Year", typeof(string));
            }
    
            ObjectParameter makeParameter;
            if (make != null)
            {
                makeParameter = new ObjectParameter("Make", make);
            }
            else
            {
                makeParameter = new ObjectParameter("Make", typeof(string));
            }
    
            ObjectParameter modelParameter;
            if (model != null)
            {
                modelParameter = new ObjectParameter("Model", model);
            }
            else
            {
                modelParameter = new ObjectParameter("Model", typeof(string));
            }
    
            ObjectParameter colorParameter;
            if (color != null)
            {
                colorParameter = new ObjectParameter("Color", color);
            }
            else
            {
                colorParameter = new ObjectParameter("Color", typeof(string));
            }
    
            ObjectParameter vehicleLocationNameParameter;
            if (vehicleLocationName != null)
            {
                vehicleLocationNameParameter = new ObjectParameter("VehicleLocationName", vehicleLocationName);
            }
            else
            {
                vehicleLocationNameParameter = new ObjectParameter("VehicleLocationName", typeof(string));
            }
    
            ObjectParameter vehicleLocationAddress1Parameter;
            // Address lines, city, state and zip are separate optional strings. A blank second
            // address line passed as null reaches the function as a typed null; passed as an empty
            // string, it reaches the function as an empty value.
            if (vehicleLocationAddress1 != null)
            {
                vehicleLocationAddress1Parameter = new ObjectParameter("VehicleLocationAddress1", vehicleLocationAddress1);
            }
            else
            {
                vehicleLocationAddress1Parameter = new ObjectParameter("VehicleLocationAddress1", typeof(string));
            }
    
            ObjectParameter vehicleLocationAddress2Parameter;
            if (vehicleLocationAddress2 != null)
            {
                vehicleLocationAddress2Parameter = new ObjectParameter("VehicleLocationAddress2", vehicleLocationAddress2);
            }
            else
            {
                vehicleLocationAddress2Parameter = new ObjectParameter("VehicleLocationAddress2", typeof(string));
            }
    
            ObjectParameter vehicleLocationCityParameter;
            if (vehicleLocationCity != null)
            {
                vehicleLocationCityParameter = new ObjectParameter("VehicleLocationCity", vehicleLocationCity);
            }
            else
            {
                vehicleLocationCityParameter = new ObjectParameter("VehicleLocationCity", typeof(string));
            }
    
            ObjectParameter vehicleLocationStateParameter;
            if (vehicleLocationState != null)
            {
                vehicleLocationStateParameter = new ObjectParameter("VehicleLocationState", vehicleLocationState);
            }
            else
            {
                vehicleLocationStateParameter = new ObjectParameter("VehicleLocationState", typeof(string));
            }
    
            ObjectParameter vehicleLocationZipParameter;
            if (vehicleLocationZip != null)
            {
                vehicleLocationZipParameter = new ObjectParameter("VehicleLocationZip", vehicleLocationZip);
            }
            else
            {
                vehicleLocationZipParameter = new ObjectParameter("VehicleLocationZip", typeof(string));
            }
    
            ObjectParameter dateOfLossParameter;
            if (dateOfLoss.HasValue)
            {
                // DateOfLoss, like the other dates, is sent with whatever DateTime value and Kind
                // the caller supplies. No time zone conversion or truncation to a date happens in
                // this method.
                dateOfLossParameter = new ObjectParameter("DateOfLoss", dateOfLoss);
            }
            else
            {
                dateOfLossParameter = new ObjectParameter("DateOfLoss", typeof(global::System.DateTime));
            }
    
            ObjectParameter damageDescriptionApparentCauseParameter;
            if (damageDescriptionApparentCause != null)
            {
                damageDescriptionApparentCauseParameter = new ObjectParameter("DamageDescriptionApparentCause", damageDescriptionApparentCause);
            }
            else
            {
                damageDescriptionApparentCauseParameter = new ObjectParameter("DamageDescriptionApparentCause", typeof(string));
            }
    
            ObjectParameter postRepairSignOffPersonParameter;
            if (postRepairSignOffPerson != null)
            {
                postRepairSignOffPersonParameter = new ObjectParameter("PostRepairSignOffPerson", postRepairSignOffPerson);
            }
            else
            {
                postRepairSignOffPersonParameter = new ObjectParameter("PostRepairSignOffPerson", typeof(string));
            }
    
            ObjectParameter completedDateParameter;
            if (completedDate.HasValue)
            {
                completedDateParameter = new ObjectParameter("CompletedDate", completedDate);
            }
            else
            {
                completedDateParameter = new ObjectParameter("CompletedDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter repairInspectionNotesParameter;
            if (repairInspectionNotes != null)
            {
                repairInspectionNotesParameter = new ObjectParameter("RepairInspectionNotes", repairInspectionNotes);
            }
            else
            {
                repairInspectionNotesParameter = new ObjectParameter("RepairInspectionNotes", typeof(string));
            }
    
            // The parameter list mirrors the signature order. The scalar result is whatever the
            // function selects; it is not a count computed here.
            return ExecuteFunction<Nullable<int>>("dvo_spICMSCommandPreDispatchInsert", iCMSCommandTypeIDParameter, dVOVehicleIDParameter, customerIDParameter, initialInspectionRequestedParameter, damageCategoryFieldParameter, repairsAuthorizedByParameter, inspectedDateParameter, initialTotalEstimateParameter, repairingDealerParameter, railRampCodeParameter, railRampLocationParameter, railRampStateParameter, vINParameter, yearParameter, makeParameter, modelParameter, colorParameter, vehicleLocationNameParameter, vehicleLocationAddress1Parameter, vehicleLocationAddress2Parameter, vehicleLocationCityParameter, vehicleLocationStateParameter, vehicleLocationZipParameter, dateOfLossParameter, damageDescriptionApparentCauseParameter, postRepairSignOffPersonParameter, completedDateParameter, repairInspectionNotesParameter);
        }

        /// <summary>
        /// Sends a partner ID and a pre-dispatch ID to the dispatch insert function. The result
        /// type is Nullable&lt;decimal&gt;, not int. A caller that passes this value on to a method
        /// taking Nullable&lt;int&gt; must convert it explicitly: for example, (int)17m gives 17,
        /// and the explicit cast throws OverflowException for values beyond the int range.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dvo_spICMSDispatchCommandInsert(Nullable<int> partnerID, Nullable<int> iCMSCommandPreDispatchID)
        {
            ObjectParameter partnerIDParameter;
            if (partnerID.HasValue)
            {
                // partnerID is lower-case here, while ICMSCommandPreDispatchID starts with
                // capitals. Each name follows the function import exactly.
                partnerIDParameter = new ObjectParameter("partnerID", partnerID);
            }
            else
            {
                partnerIDParameter = new ObjectParameter("partnerID", typeof(int));
            }
    
            ObjectParameter iCMSCommandPreDispatchIDParameter;
            if (iCMSCommandPreDispatchID.HasValue)
            {
                iCMSCommandPreDispatchIDParameter = new ObjectParameter("ICMSCommandPreDispatchID", iCMSCommandPreDispatchID);
            }
            else
            {
                iCMSCommandPreDispatchIDParameter = new ObjectParameter("ICMSCommandPreDispatchID", typeof(int));
            }
    
            return ExecuteFunction<Nullable<decimal>>("dvo_spICMSDispatchCommandInsert", partnerIDParameter, iCMSCommandPreDispatchIDParameter);
        }

        /// <summary>
        /// Passes one dispatch command ID to the mark-complete function. This class keeps no record
        /// of what has been dispatched or completed, so what happens on a repeated call, or on an
        /// unknown ID, is decided entirely by the stored function.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spICMSDispatchCommandMarkComplete(Nullable<int> iCMSDispatchCommandID)
        {
            ObjectParameter iCMSDispatchCommandIDParameter;
            if (iCMSDispatchCommandID.HasValue)
            {
                iCMSDispatchCommandIDParameter = new ObjectParameter("ICMSDispatchCommandID", iCMSDispatchCommandID);
            }
            else
            {
                iCMSDispatchCommandIDParameter = new ObjectParameter("ICMSDispatchCommandID", typeof(int));
            }
    
            return ExecuteFunction<Nullable<int>>("dvo_spICMSDispatchCommandMarkComplete", iCMSDispatchCommandIDParameter);
        }

        /// <summary>
        /// Reads dispatched rows for a partner and a vehicle. Both IDs are optional; passing null
        /// for one sends a typed int null, and the stored function decides whether that widens the
        /// result or empties it.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dvo_spICMSGetDispatchedByPartnerIDAndDVOVehicleID_Result> dvo_spICMSGetDispatchedByPartnerIDAndDVOVehicleID(Nullable<int> partnerID, Nullable<int> dvoVehicleID)
        {
            ObjectParameter partnerIDParameter;
            if (partnerID.HasValue)
            {
                partnerIDParameter = new ObjectParameter("partnerID", partnerID);
            }
            else
            {
                partnerIDParameter = new ObjectParameter("partnerID", typeof(int));
            }
    
            ObjectParameter dvoVehicleIDParameter;
            if (dvoVehicleID.HasValue)
            {
                dvoVehicleIDParameter = new ObjectParameter("dvoVehicleID", dvoVehicleID);
            }
            else
            {
                dvoVehicleIDParameter = new ObjectParameter("dvoVehicleID", typeof(int));
            }
    
            return ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.dvo_spICMSGetDispatchedByPartnerIDAndDVOVehicleID_Result>("dvo_spICMSGetDispatchedByPartnerIDAndDVOVehicleID", partnerIDParameter, dvoVehicleIDParameter);
        }

        /// <summary>
        /// Takes no arguments, so ExecuteFunction receives the function name alone with an empty
        /// parameter array. Rows come back as
        /// dvo_spICMSGetDispatchedDVOVehiclePartnerCombinations_Result2 objects.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dvo_spICMSGetDispatchedDVOVehiclePartnerCombinations_Result2> dvo_spICMSGetDispatchedDVOVehiclePartnerCombinations()
        {
            return ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.dvo_spICMSGetDispatchedDVOVehiclePartnerCombinations_Result2>("dvo_spICMSGetDispatchedDVOVehiclePartnerCombinations");
        }

        /// <summary>
        /// Returns command set rows for one customer ID. A null customerID is sent as a typed int
        /// null under the lower-case name customerID.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dvo_spICMSGetPartnerCustomerCommandSet_Result> dvo_spICMSGetPartnerCustomerCommandSet(Nullable<int> customerID)
        {
            ObjectParameter customerIDParameter;
            if (customerID.HasValue)
            {
                customerIDParameter = new ObjectParameter("customerID", customerID);
            }
            else
            {
                customerIDParameter = new ObjectParameter("customerID", typeof(int));
            }
    
            return ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.dvo_spICMSGetPartnerCustomerCommandSet_Result>("dvo_spICMSGetPartnerCustomerCommandSet", customerIDParameter);
        }

        /// <summary>
        /// Returns only IDs, as a sequence of nullable ints, whereas
        /// dvo_spICMSGetUndispatchedCommands returns full rows. Each method executes its own
        /// function, so the two calls can see different data if commands change between them.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spICMSGetUndispatchedCommandIDs()
        {
            return ExecuteFunction<Nullable<int>>("dvo_spICMSGetUndispatchedCommandIDs");
        }

        /// <summary>
        /// Parameterless read returning dvo_spICMSGetUndispatchedCommands_Result rows. As with
        /// every ObjectResult here, the sequence can be enumerated once, so a caller should
        /// materialise it before looping over it twice.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dvo_spICMSGetUndispatchedCommands_Result> dvo_spICMSGetUndispatchedCommands()
        {
            return ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.dvo_spICMSGetUndispatchedCommands_Result>("dvo_spICMSGetUndispatchedCommands");
        }

        /// <summary>
        /// Marks one pre-dispatch record through the stored function, identified by
        /// ICMSCommandPreDispatchID, the same parameter name that dvo_spICMSDispatchCommandInsert
        /// uses. The two are separate calls, and nothing in this class wraps them in one
        /// transaction. A failure between them therefore leaves in place whatever the first call
        /// already did.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spICMSCommandPreDispatchMarkDispatched(Nullable<int> iCMSCommandPreDispatchID)
        {
            ObjectParameter iCMSCommandPreDispatchIDParameter;
            if (iCMSCommandPreDispatchID.HasValue)
            {
                iCMSCommandPreDispatchIDParameter = new ObjectParameter("ICMSCommandPreDispatchID", iCMSCommandPreDispatchID);
            }
            else
            {
                iCMSCommandPreDispatchIDParameter = new ObjectParameter("ICMSCommandPreDispatchID", typeof(int));
            }
    
            return ExecuteFunction<Nullable<int>>("dvo_spICMSCommandPreDispatchMarkDispatched", iCMSCommandPreDispatchIDParameter);
        }

        /// <summary>
        /// Reads assembly information rows for one componentID. A null componentID is sent as a
        /// typed int null, and the rows returned for that case are up to the function.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dvo_spICMSGetAssemblyInformation_Result> dvo_spICMSGetAssemblyInformation(Nullable<int> componentID)
        {
            ObjectParameter componentIDParameter;
            if (componentID.HasValue)
            {
                componentIDParameter = new ObjectParameter("componentID", componentID);
            }
            else
            {
                componentIDParameter = new ObjectParameter("componentID", typeof(int));
            }
    
            return ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.dvo_spICMSGetAssemblyInformation_Result>("dvo_spICMSGetAssemblyInformation", componentIDParameter);
        }

        /// <summary>
        /// Takes a partner ID under the name icmsPartnerID, unlike the partnerID name used by the
        /// dispatch methods, plus customerID. Both are optional typed ints passed to the function
        /// unchanged.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dvo_spICMSGetAssemblyComponentIDsFromPartnerCustomer_Result> dvo_spICMSGetAssemblyComponentIDsFromPartnerCustomer(Nullable<int> icmsPartnerID, Nullable<int> customerID)
        {
            ObjectParameter icmsPartnerIDParameter;
            if (icmsPartnerID.HasValue)
            {
                icmsPartnerIDParameter = new ObjectParameter("icmsPartnerID", icmsPartnerID);
            }
            else
            {
                icmsPartnerIDParameter = new ObjectParameter("icmsPartnerID", typeof(int));
            }
    
            ObjectParameter customerIDParameter;
            if (customerID.HasValue)
            {
                customerIDParameter = new ObjectParameter("customerID", customerID);
            }
            else
            {
                customerIDParameter = new ObjectParameter("customerID", typeof(int));
            }
    
            return ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.dvo_spICMSGetAssemblyComponentIDsFromPartnerCustomer_Result>("dvo_spICMSGetAssemblyComponentIDsFromPartnerCustomer", icmsPartnerIDParameter, customerIDParameter);
        }

        /// <summary>
        /// Asks the function about one customer and returns nullable ints. FirstOrDefault yields
        /// null for an empty result and for a NULL row, and the value otherwise, so a caller that
        /// treats null as false merges those cases.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spICMSQueueRequired(Nullable<int> customerID)
        {
            ObjectParameter customerIDParameter;
            if (customerID.HasValue)
            {
                customerIDParameter = new ObjectParameter("customerID", customerID);
            }
            else
            {
                customerIDParameter = new ObjectParameter("customerID", typeof(int));
            }
    
            return ExecuteFunction<Nullable<int>>("dvo_spICMSQueueRequired", customerIDParameter);
        }

        /// <summary>
        /// Stores error text against a pre-dispatch ID. The text is sent whole, with no length
        /// check, so any length limit is applied by the database. A null text sends a typed string
        /// null.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spICMSCommandPreDispatchSetErrorText(Nullable<int> preDispatchID, string text)
        {
            ObjectParameter preDispatchIDParameter;
            if (preDispatchID.HasValue)
            {
                preDispatchIDParameter = new ObjectParameter("preDispatchID", preDispatchID);
            }
            else
            {
                preDispatchIDParameter = new ObjectParameter("preDispatchID", typeof(int));
            }
    
            ObjectParameter textParameter;
            if (text != null)
            {
                textParameter = new ObjectParameter("text", text);
            }
            else
            {
                textParameter = new ObjectParameter("text", typeof(string));
            }
    
            return ExecuteFunction<Nullable<int>>("dvo_spICMSCommandPreDispatchSetErrorText", preDispatchIDParameter, textParameter);
        }

        /// <summary>
        /// Same shape as dvo_spICMSCommandPreDispatchSetErrorText, but the ID parameter is named
        /// DispatchID with a capital D, and it runs a different function.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spICMSDispatchedCommandsSetErrorText(Nullable<int> dispatchID, string text)
        {
            ObjectParameter dispatchIDParameter;
            if (dispatchID.HasValue)
            {
                dispatchIDParameter = new ObjectParameter("DispatchID", dispatchID);
            }
            else
            {
                dispatchIDParameter = new ObjectParameter("DispatchID", typeof(int));
            }
    
            ObjectParameter textParameter;
            if (text != null)
            {
                textParameter = new ObjectParameter("text", text);
            }
            else
            {
                textParameter = new ObjectParameter("text", typeof(string));
            }
    
            return ExecuteFunction<Nullable<int>>("dvo_spICMSDispatchedCommandsSetErrorText", dispatchIDParameter, textParameter);
        }

        /// <summary>
        /// Writes a Guid against one vehicle ID. Passing externalAssignmentGuid = null sends a
        /// typed Guid null, which differs from sending any Guid value; what the function stores in
        /// the null case is up to the function.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spUpdateDVOVehicleExternalAssignmentGuid(Nullable<int> dvoVehicleID, Nullable<global::System.Guid> externalAssignmentGuid)
        {
            ObjectParameter dvoVehicleIDParameter;
            if (dvoVehicleID.HasValue)
            {
                dvoVehicleIDParameter = new ObjectParameter("dvoVehicleID", dvoVehicleID);
            }
            else
            {
                dvoVehicleIDParameter = new ObjectParameter("dvoVehicleID", typeof(int));
            }
    
            ObjectParameter externalAssignmentGuidParameter;
            if (externalAssignmentGuid.HasValue)
            {
                externalAssignmentGuidParameter = new ObjectParameter("externalAssignmentGuid", externalAssignmentGuid);
            }
            else
            {
                externalAssignmentGuidParameter = new ObjectParameter("externalAssignmentGuid", typeof(global::System.Guid));
            }
    
            return ExecuteFunction<Nullable<int>>("dvo_spUpdateDVOVehicleExternalAssignmentGuid", dvoVehicleIDParameter, externalAssignmentGuidParameter);
        }

        /// <summary>
        /// Creates a log entry from a method name and a parameters string, and returns a
        /// Nullable&lt;decimal&gt;. dvo_spICMSPopulateLogEntryException takes its logID as
        /// Nullable&lt;int&gt;, so a caller linking the two must convert. An explicit cast turns
        /// 42m into 42, drops any fraction (42.7m also becomes 42), and throws OverflowException
        /// outside the int range.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dvo_spICMSCreateLogEntry(string methodName, string parameters)
        {
            ObjectParameter methodNameParameter;
            if (methodName != null)
            {
                methodNameParameter = new ObjectParameter("methodName", methodName);
            }
            else
            {
                methodNameParameter = new ObjectParameter("methodName", typeof(string));
            }
    
            ObjectParameter parametersParameter;
            if (parameters != null)
            {
                parametersParameter = new ObjectParameter("parameters", parameters);
            }
            else
            {
                parametersParameter = new ObjectParameter("parameters", typeof(string));
            }
    
            return ExecuteFunction<Nullable<decimal>>("dvo_spICMSCreateLogEntry", methodNameParameter, parametersParameter);
        }

        /// <summary>
        /// Writes exception details into a log entry: an error message, plus the message and stack
        /// trace of an exception and of its inner exception. Each text is optional. For an
        /// exception without an inner exception, the caller can pass null for the two inner fields,
        /// and they arrive as typed string nulls.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spICMSPopulateLogEntryException(Nullable<int> logID, string errorMessage, string exceptionMessage, string stackTrace, string innerExceptionMessage, string innerExceptionStackTrace)
        {
            ObjectParameter logIDParameter;
            if (logID.HasValue)
            {
                logIDParameter = new ObjectParameter("logID", logID);
            }
            else
            {
                logIDParameter = new ObjectParameter("logID", typeof(int));
            }
    
            ObjectParameter errorMessageParameter;
            if (errorMessage != null)
            {
                // Each of the five text arguments is tested on its own, so any mix of present and
                // missing texts is allowed. The ObjectParameter names use lower-case first
                // letters, matching this import.
                errorMessageParameter = new ObjectParameter("errorMessage", errorMessage);
            }
            else
            {
                errorMessageParameter = new ObjectParameter("errorMessage", typeof(string));
            }
    
            ObjectParameter exceptionMessageParameter;
            if (exceptionMessage != null)
            {
                exceptionMessageParameter = new ObjectParameter("exceptionMessage", exceptionMessage);
            }
            else
            {
                exceptionMessageParameter = new ObjectParameter("exceptionMessage", typeof(string));
            }
    
            ObjectParameter stackTraceParameter;
            if (stackTrace != null)
            {
                stackTraceParameter = new ObjectParameter("stackTrace", stackTrace);
            }
            else
            {
                stackTraceParameter = new ObjectParameter("stackTrace", typeof(string));
            }
    
            ObjectParameter innerExceptionMessageParameter;
            if (innerExceptionMessage != null)
            {
                innerExceptionMessageParameter = new ObjectParameter("innerExceptionMessage", innerExceptionMessage);
            }
            else
            {
                innerExceptionMessageParameter = new ObjectParameter("innerExceptionMessage", typeof(string));
            }
    
            ObjectParameter innerExceptionStackTraceParameter;
            if (innerExceptionStackTrace != null)
            {
                innerExceptionStackTraceParameter = new ObjectParameter("innerExceptionStackTrace", innerExceptionStackTrace);
            }
            else
            {
                innerExceptionStackTraceParameter = new ObjectParameter("innerExceptionStackTrace", typeof(string));
            }
    
            return ExecuteFunction<Nullable<int>>("dvo_spICMSPopulateLogEntryException", logIDParameter, errorMessageParameter, exceptionMessageParameter, stackTraceParameter, innerExceptionMessageParameter, innerExceptionStackTraceParameter);
        }

        /// <summary>
        /// Parameterless read returning dvo_spICMSGetDispatchedWhineList_Result rows. The function
        /// chooses which rows qualify; nothing is filtered here.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dvo_spICMSGetDispatchedWhineList_Result> dvo_spICMSGetDispatchedWhineList()
        {
            return ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.dvo_spICMSGetDispatchedWhineList_Result>("dvo_spICMSGetDispatchedWhineList");
        }

        /// <summary>
        /// Parameterless read returning dvo_spICMSGetPreDispatchWhineList_Result rows. Like its
        /// dispatched counterpart, it applies no filtering in C#, and its result can be enumerated
        /// once.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dvo_spICMSGetPreDispatchWhineList_Result> dvo_spICMSGetPreDispatchWhineList()
        {
            return ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.dvo_spICMSGetPreDispatchWhineList_Result>("dvo_spICMSGetPreDispatchWhineList");
        }

        /// <summary>
        /// Sends an ID and a date. The DateTime is passed as given, and no conversion to or from
        /// UTC is done here, so passing DateTime.Now in one call and DateTime.UtcNow in another
        /// sends values that differ by the local offset.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spICMSSetDispatchedWhineDate(Nullable<int> dispatchedID, Nullable<global::System.DateTime> date)
        {
            ObjectParameter dispatchedIDParameter;
            if (dispatchedID.HasValue)
            {
                dispatchedIDParameter = new ObjectParameter("DispatchedID", dispatchedID);
            }
            else
            {
                dispatchedIDParameter = new ObjectParameter("DispatchedID", typeof(int));
            }
    
            ObjectParameter dateParameter;
            if (date.HasValue)
            {
                dateParameter = new ObjectParameter("Date", date);
            }
            else
            {
                dateParameter = new ObjectParameter("Date", typeof(global::System.DateTime));
            }
    
            return ExecuteFunction<Nullable<int>>("dvo_spICMSSetDispatchedWhineDate", dispatchedIDParameter, dateParameter);
        }

        /// <summary>
        /// Same shape as dvo_spICMSSetDispatchedWhineDate, but it runs the pre-dispatch function.
        /// Its argument and parameter are still named dispatchedID and DispatchedID, and that
        /// parameter name must match this function's import exactly.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spICMSSetPreDispatchWhineDate(Nullable<int> dispatchedID, Nullable<global::System.DateTime> date)
        {
            ObjectParameter dispatchedIDParameter;
            if (dispatchedID.HasValue)
            {
                dispatchedIDParameter = new ObjectParameter("DispatchedID", dispatchedID);
            }
            else
            {
                dispatchedIDParameter = new ObjectParameter("DispatchedID", typeof(int));
            }
    
            ObjectParameter dateParameter;
            if (date.HasValue)
            {
                dateParameter = new ObjectParameter("Date", date);
            }
            else
            {
                dateParameter = new ObjectParameter("Date", typeof(global::System.DateTime));
            }
    
            return ExecuteFunction<Nullable<int>>("dvo_spICMSSetPreDispatchWhineDate", dispatchedIDParameter, dateParameter);
        }

        /// <summary>
        /// Fetches repair location rows for a user and a manufacturer. Either ID can be null and is
        /// then sent as a typed int null.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dvo_spDVORepairLocationFetch_Result> dvo_spDVORepairLocationFetch(Nullable<int> userID, Nullable<int> manufacturerID)
        {
            ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }
    
            ObjectParameter manufacturerIDParameter;
            if (manufacturerID.HasValue)
            {
                manufacturerIDParameter = new ObjectParameter("ManufacturerID", manufacturerID);
            }
            else
            {
                manufacturerIDParameter = new ObjectParameter("ManufacturerID", typeof(int));
            }
    
            return ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.dvo_spDVORepairLocationFetch_Result>("dvo_spDVORepairLocationFetch", userIDParameter, manufacturerIDParameter);
        }

        /// <summary>
        /// Reads child location rows for a location ID and a manufacturer ID. The hierarchy lives
        /// in the database; this method returns one call's rows and does no recursion over further
        /// levels.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dvo_spDVOLocationSelectChildLocations_Result> dvo_spDVOLocationSelectChildLocations(Nullable<int> locationID, Nullable<int> manufacturerID)
        {
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            ObjectParameter manufacturerIDParameter;
            if (manufacturerID.HasValue)
            {
                manufacturerIDParameter = new ObjectParameter("ManufacturerID", manufacturerID);
            }
            else
            {
                manufacturerIDParameter = new ObjectParameter("ManufacturerID", typeof(int));
            }
    
            return ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.dvo_spDVOLocationSelectChildLocations_Result>("dvo_spDVOLocationSelectChildLocations", locationIDParameter, manufacturerIDParameter);
        }

        /// <summary>
        /// Fetches rows for one location ID. Even for a single location the result is a sequence,
        /// so a caller wanting one row takes the first, which FirstOrDefault returns as null when
        /// nothing matches.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.dvo_spDVOLocationFetchByLocationID_Result> dvo_spDVOLocationFetchByLocationID(Nullable<int> locationID)
        {
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            return ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.dvo_spDVOLocationFetchByLocationID_Result>("dvo_spDVOLocationFetchByLocationID", locationIDParameter);
        }

        /// <summary>
        /// Runs the delete function for one location ID. Whether child links or other references
        /// are removed with it is up to the stored function; this method issues only that one call.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spDVOLocationDelete(Nullable<int> locationID)
        {
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            return ExecuteFunction<Nullable<int>>("dvo_spDVOLocationDelete", locationIDParameter);
        }

        /// <summary>
        /// Sends a parent and a child location ID to the insert function. The method does not
        /// compare them, so equal IDs, or a pair that already exists, reach the function unchanged,
        /// and the function alone decides the outcome.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spDVOChildLocationInsert(Nullable<int> dVOParentLocationID, Nullable<int> dVOChildLocationID)
        {
            ObjectParameter dVOParentLocationIDParameter;
            if (dVOParentLocationID.HasValue)
            {
                dVOParentLocationIDParameter = new ObjectParameter("DVOParentLocationID", dVOParentLocationID);
            }
            else
            {
                dVOParentLocationIDParameter = new ObjectParameter("DVOParentLocationID", typeof(int));
            }
    
            ObjectParameter dVOChildLocationIDParameter;
            if (dVOChildLocationID.HasValue)
            {
                dVOChildLocationIDParameter = new ObjectParameter("DVOChildLocationID", dVOChildLocationID);
            }
            else
            {
                dVOChildLocationIDParameter = new ObjectParameter("DVOChildLocationID", typeof(int));
            }
    
            return ExecuteFunction<Nullable<int>>("dvo_spDVOChildLocationInsert", dVOParentLocationIDParameter, dVOChildLocationIDParameter);
        }

        /// <summary>
        /// Runs the location insert function with one LocationID and returns its nullable int rows.
        /// The ID is supplied by the caller, not generated here, and a null ID is sent as a typed
        /// int null.
        /// </summary>
        public ObjectResult<Nullable<int>> dvo_spDVOLocationInsert(Nullable<int> locationID)
        {
            ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
            }
    
            return ExecuteFunction<Nullable<int>>("dvo_spDVOLocationInsert", locationIDParameter);
        }

        #endregion
    }
    
    #endregion

}

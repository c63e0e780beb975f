/*
 * Exposes database stored procedures for production hold codes, hold statuses, rework companies,
 * vehicle holds and a few reports as typed methods on an entity context. Each constructor hands a
 * connection source and the fixed container name to BaseContext, then sets lazy loading on. Each
 * method that takes arguments wraps them in ObjectParameter objects; a null argument becomes a
 * typed parameter with no value, so the procedure receives a database null. It then passes those
 * parameters with the procedure name to ExecuteFunction. The methods keep no state of their own
 * beyond the context and its connection.
 */
using System;
using Melsabex.RALDERIA.EltaVik.Entity;

namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    /// <summary>
    /// Typed wrapper context: each public method maps one-to-one onto a function import of the same
    /// name, so adding a procedure means adding a method that follows the same parameter-building
    /// pattern.
    /// </summary>
    public class RALDERIA_cas_Entities : BaseContext
    {
        /// <summary>
        /// Passed as the first base-constructor argument only by the parameterless constructor; the
        /// other constructors ignore it in favour of what the caller supplies.
        /// </summary>
        public const string ConnectionString = "RALDERIA_cas_Entities";
        /// <summary>
        /// Used by every constructor; ExecuteFunction resolves the procedure names below against
        /// the default container, so this value must match the entity container defined in the
        /// model.
        /// </summary>
        public const string ContainerName = "RALDERIA_cas_Entities";

        #region Constructors

        /// <summary>
        /// Default constructor: relies on BaseContext to turn the ConnectionString constant into a
        /// working connection.
        /// </summary>
        public RALDERIA_cas_Entities()
            : base(ConnectionString, ContainerName)
        {
            // With lazy loading on, related entities load on first access, which needs this
            // context to still be open at that moment; disposing the context before touching a
            // navigation property makes that access fail.
            ContextOptions.LazyLoadingEnabled = true;
        }

        /// <summary>
        /// Lets a caller point the same model at another database by supplying its own connection
        /// string instead of the constant.
        /// </summary>
        public RALDERIA_cas_Entities(string connectionString)
            : base(connectionString, ContainerName)
        {
            // Repeated in every constructor so the context behaves the same whichever one is used.
            ContextOptions.LazyLoadingEnabled = true;
        }

        /// <summary>
        /// Takes an already built EntityConnection, for example one shared with other work, instead
        /// of a connection string.
        /// </summary>
        public RALDERIA_cas_Entities(System.Data.EntityClient.EntityConnection connection)
            : base(connection, ContainerName)
        {
            // Same lazy-loading setting as the other constructors.
            ContextOptions.LazyLoadingEnabled = true;
        }

        #endregion
        /// <summary>
        /// Takes no parameters, so the procedure is called with no arguments; rows come back mapped
        /// to cas_spProductionHoldCodeFetchActive_Result, and the ObjectResult can be enumerated
        /// only once.
        /// </summary>
        public System.Data.Objects.ObjectResult<cas_spProductionHoldCodeFetchActive_Result> cas_spProductionHoldCodeFetchActive()
        {

            return base.ExecuteFunction<cas_spProductionHoldCodeFetchActive_Result>("cas_spProductionHoldCodeFetchActive");
        }
    
        /// <summary>
        /// Looks up a single hold code row by key; the result is still a sequence, so callers take
        /// the first element and must handle an empty result when no row matches.
        /// </summary>
        public System.Data.Objects.ObjectResult<cas_spProductionHoldCodeFetchByID_Result> cas_spProductionHoldCodeFetchByID(Nullable<int> iD)
        {

            // Pattern used throughout: a value gives a parameter carrying it, while null gives a
            // parameter of type int with no value, which reaches the procedure as a database null
            // rather than as 0.
            var iDParameter = iD.HasValue ?
                new System.Data.Objects.ObjectParameter("ID", iD) :
                new System.Data.Objects.ObjectParameter("ID", typeof(int));

            // The string "ID" has to match the procedure's parameter name in the model; renaming
            // only the C# argument is harmless, renaming the string breaks the call.
            return base.ExecuteFunction<cas_spProductionHoldCodeFetchByID_Result>("cas_spProductionHoldCodeFetchByID", iDParameter);
        }
    
        /// <summary>
        /// Sends three values to the close procedure and returns its result as a sequence of
        /// nullable ints; what that number means is defined by the procedure.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> cas_spProductionHoldCodeCloseByID(Nullable<int> iD, Nullable<int> modifiedByUserID, Nullable<System.DateTime> closeDate)
        {

            var iDParameter = iD.HasValue ?
                new System.Data.Objects.ObjectParameter("ID", iD) :
                new System.Data.Objects.ObjectParameter("ID", typeof(int));

            // A null user id is sent as a database null of type int, not rejected here; any check
            // on it happens in the procedure.
            var modifiedByUserIDParameter = modifiedByUserID.HasValue ?
                new System.Data.Objects.ObjectParameter("ModifiedByUserID", modifiedByUserID) :
                new System.Data.Objects.ObjectParameter("ModifiedByUserID", typeof(int));

            // The close date is passed through as given; with closeDate = null the CloseDate
            // parameter is typed DateTime but carries no value, so no current time is filled in by
            // this method.
            var closeDateParameter = closeDate.HasValue ?
                new System.Data.Objects.ObjectParameter("CloseDate", closeDate) :
                new System.Data.Objects.ObjectParameter("CloseDate", typeof(System.DateTime));

            // Three parameters are passed to ExecuteFunction; each keeps the name it was created
            // with, so the procedure receives ID, ModifiedByUserID and CloseDate.
            return base.ExecuteFunction<Nullable<int>>("cas_spProductionHoldCodeCloseByID", iDParameter, modifiedByUserIDParameter, closeDateParameter);
        }
    
        /// <summary>
        /// Eight inputs for a new hold code; the result is typed as a sequence of nullable
        /// decimals, so a caller wanting an int key converts it, e.g. a returned 42m becomes 42
        /// through Convert.ToInt32.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<decimal>> cas_spProductionHoldCodeInsert(string productionHoldCode, string description, string nTCAccountCrossCharge, Nullable<System.DateTime> holdBeginDate, Nullable<System.DateTime> holdEndDate, string distributionList, Nullable<int> createdByUserID, Nullable<int> originPlantLocationID)
        {

            // Strings are tested with != null rather than HasValue; an empty string "" is not null
            // and is therefore sent as an empty value, not as a database null.
            var productionHoldCodeParameter = productionHoldCode != null ?
                new System.Data.Objects.ObjectParameter("ProductionHoldCode", productionHoldCode) :
                new System.Data.Objects.ObjectParameter("ProductionHoldCode", typeof(string));

            var descriptionParameter = description != null ?
                new System.Data.Objects.ObjectParameter("Description", description) :
                new System.Data.Objects.ObjectParameter("Description", typeof(string));

            // The C# argument is nTCAccountCrossCharge but the parameter sent is
            // "NTCAccountCrossCharge"; only the quoted name matters to the procedure.
            var nTCAccountCrossChargeParameter = nTCAccountCrossCharge != null ?
                new System.Data.Objects.ObjectParameter("NTCAccountCrossCharge", nTCAccountCrossCharge) :
                new System.Data.Objects.ObjectParameter("NTCAccountCrossCharge", typeof(string));

            // Begin and end dates are forwarded independently; nothing here checks that
            // holdBeginDate comes before holdEndDate.
            var holdBeginDateParameter = holdBeginDate.HasValue ?
                new System.Data.Objects.ObjectParameter("HoldBeginDate", holdBeginDate) :
                new System.Data.Objects.ObjectParameter("HoldBeginDate", typeof(System.DateTime));

            var holdEndDateParameter = holdEndDate.HasValue ?
                new System.Data.Objects.ObjectParameter("HoldEndDate", holdEndDate) :
                new System.Data.Objects.ObjectParameter("HoldEndDate", typeof(System.DateTime));

            // The distribution list travels as one string; any splitting of it is left to the
            // procedure or its callers.
            var distributionListParameter = distributionList != null ?
                new System.Data.Objects.ObjectParameter("DistributionList", distributionList) :
                new System.Data.Objects.ObjectParameter("DistributionList", typeof(string));

            var createdByUserIDParameter = createdByUserID.HasValue ?
                new System.Data.Objects.ObjectParameter("CreatedByUserID", createdByUserID) :
                new System.Data.Objects.ObjectParameter("CreatedByUserID", typeof(int));

            // Origin plant location is nullable like every other id here, so a missing location
            // reaches the database as null.
            var originPlantLocationIDParameter = originPlantLocationID.HasValue ?
                new System.Data.Objects.ObjectParameter("OriginPlantLocationID", originPlantLocationID) :
                new System.Data.Objects.ObjectParameter("OriginPlantLocationID", typeof(int));

            // The procedure runs when ExecuteFunction is called; enumerating the returned
            // ObjectResult a second time throws, so callers copy it into a list if they need it
            // twice.
            return base.ExecuteFunction<Nullable<decimal>>("cas_spProductionHoldCodeInsert", productionHoldCodeParameter, descriptionParameter, nTCAccountCrossChargeParameter, holdBeginDateParameter, holdEndDateParameter, distributionListParameter, createdByUserIDParameter, originPlantLocationIDParameter);
        }
    
        /// <summary>
        /// Update takes six inputs; the hold code text and end date are not among them, so this
        /// call cannot change those values.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> cas_spProductionHoldCodeUpdateByID(Nullable<int> iD, string description, string nTCAccountCrossCharge, string distributionList, Nullable<int> modifiedByUserID, Nullable<System.DateTime> holdBeginDate)
        {

            var iDParameter = iD.HasValue ?
                new System.Data.Objects.ObjectParameter("ID", iD) :
                new System.Data.Objects.ObjectParameter("ID", typeof(int));

            // A null description is sent as a database null; whether that clears the stored value
            // or leaves it alone is up to the procedure.
            var descriptionParameter = description != null ?
                new System.Data.Objects.ObjectParameter("Description", description) :
                new System.Data.Objects.ObjectParameter("Description", typeof(string));

            var nTCAccountCrossChargeParameter = nTCAccountCrossCharge != null ?
                new System.Data.Objects.ObjectParameter("NTCAccountCrossCharge", nTCAccountCrossCharge) :
                new System.Data.Objects.ObjectParameter("NTCAccountCrossCharge", typeof(string));

            var distributionListParameter = distributionList != null ?
                new System.Data.Objects.ObjectParameter("DistributionList", distributionList) :
                new System.Data.Objects.ObjectParameter("DistributionList", typeof(string));

            var modifiedByUserIDParameter = modifiedByUserID.HasValue ?
                new System.Data.Objects.ObjectParameter("ModifiedByUserID", modifiedByUserID) :
                new System.Data.Objects.ObjectParameter("ModifiedByUserID", typeof(int));

            // Only the begin date is sent on update; for holdBeginDate = null the HoldBeginDate
            // parameter is DateTime-typed with no value.
            var holdBeginDateParameter = holdBeginDate.HasValue ?
                new System.Data.Objects.ObjectParameter("HoldBeginDate", holdBeginDate) :
                new System.Data.Objects.ObjectParameter("HoldBeginDate", typeof(System.DateTime));

            // Returns the procedure's result as nullable ints; callers typically read the first
            // element.
            return base.ExecuteFunction<Nullable<int>>("cas_spProductionHoldCodeUpdateByID", iDParameter, descriptionParameter, nTCAccountCrossChargeParameter, distributionListParameter, modifiedByUserIDParameter, holdBeginDateParameter);
        }
    
        /// <summary>
        /// Search filters are all optional at this layer: each null argument is sent as a typed
        /// database null, and how nulls are treated as wildcards is defined by the procedure.
        /// </summary>
        public System.Data.Objects.ObjectResult<cas_spProductionHoldCodeSearch_Result> cas_spProductionHoldCodeSearch(Nullable<System.DateTime> rangeStart, Nullable<System.DateTime> rangeEnd, string holdNumber, string nTCAccount, string recipient, Nullable<int> originPlantLocationID)
        {

            // Example: rangeStart = null, rangeEnd = 2 days' worth of data bounded by a real date,
            // gives RangeStart as a valueless DateTime parameter and RangeEnd with that date.
            var rangeStartParameter = rangeStart.HasValue ?
                new System.Data.Objects.ObjectParameter("RangeStart", rangeStart) :
                new System.Data.Objects.ObjectParameter("RangeStart", typeof(System.DateTime));

            var rangeEndParameter = rangeEnd.HasValue ?
                new System.Data.Objects.ObjectParameter("RangeEnd", rangeEnd) :
                new System.Data.Objects.ObjectParameter("RangeEnd", typeof(System.DateTime));

            // holdNumber "" is sent as an empty string, unlike null, so the two can produce
            // different search results.
            var holdNumberParameter = holdNumber != null ?
                new System.Data.Objects.ObjectParameter("HoldNumber", holdNumber) :
                new System.Data.Objects.ObjectParameter("HoldNumber", typeof(string));

            var nTCAccountParameter = nTCAccount != null ?
                new System.Data.Objects.ObjectParameter("NTCAccount", nTCAccount) :
                new System.Data.Objects.ObjectParameter("NTCAccount", typeof(string));

            var recipientParameter = recipient != null ?
                new System.Data.Objects.ObjectParameter("Recipient", recipient) :
                new System.Data.Objects.ObjectParameter("Recipient", typeof(string));

            var originPlantLocationIDParameter = originPlantLocationID.HasValue ?
                new System.Data.Objects.ObjectParameter("OriginPlantLocationID", originPlantLocationID) :
                new System.Data.Objects.ObjectParameter("OriginPlantLocationID", typeof(int));

            // Six parameters in the order built above; rows are mapped to
            // cas_spProductionHoldCodeSearch_Result.
            return base.ExecuteFunction<cas_spProductionHoldCodeSearch_Result>("cas_spProductionHoldCodeSearch", rangeStartParameter, rangeEndParameter, holdNumberParameter, nTCAccountParameter, recipientParameter, originPlantLocationIDParameter);
        }
    
        /// <summary>
        /// Disables a rework company by key and records who did it; the reverse operation is
        /// cas_spReworkCompanyEnableByID, which takes no user id.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> cas_spReworkCompanyDisableByID(Nullable<int> reworkCompanyID, Nullable<int> disabledByUserID)
        {

            var reworkCompanyIDParameter = reworkCompanyID.HasValue ?
                new System.Data.Objects.ObjectParameter("ReworkCompanyID", reworkCompanyID) :
                new System.Data.Objects.ObjectParameter("ReworkCompanyID", typeof(int));

            var disabledByUserIDParameter = disabledByUserID.HasValue ?
                new System.Data.Objects.ObjectParameter("DisabledByUserID", disabledByUserID) :
                new System.Data.Objects.ObjectParameter("DisabledByUserID", typeof(int));

            // Result is a sequence of nullable ints produced by the procedure.
            return base.ExecuteFunction<Nullable<int>>("cas_spReworkCompanyDisableByID", reworkCompanyIDParameter, disabledByUserIDParameter);
        }
    
        /// <summary>
        /// Single-company lookup; an unknown id yields an empty sequence rather than an exception
        /// from this method.
        /// </summary>
        public System.Data.Objects.ObjectResult<cas_spReworkCompanyFetchByID_Result> cas_spReworkCompanyFetchByID(Nullable<int> reworkCompanyID)
        {

            var reworkCompanyIDParameter = reworkCompanyID.HasValue ?
                new System.Data.Objects.ObjectParameter("ReworkCompanyID", reworkCompanyID) :
                new System.Data.Objects.ObjectParameter("ReworkCompanyID", typeof(int));

            return base.ExecuteFunction<cas_spReworkCompanyFetchByID_Result>("cas_spReworkCompanyFetchByID", reworkCompanyIDParameter);
        }
    
        /// <summary>
        /// Insert takes a name, creating user and customer; like the other inserts it returns
        /// nullable decimals that callers convert to an int key.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<decimal>> cas_spReworkCompanyInsert(string companyName, Nullable<int> createdByUserID, Nullable<int> customerID)
        {

            var companyNameParameter = companyName != null ?
                new System.Data.Objects.ObjectParameter("CompanyName", companyName) :
                new System.Data.Objects.ObjectParameter("CompanyName", typeof(string));

            var createdByUserIDParameter = createdByUserID.HasValue ?
                new System.Data.Objects.ObjectParameter("CreatedByUserID", createdByUserID) :
                new System.Data.Objects.ObjectParameter("CreatedByUserID", typeof(int));

            var customerIDParameter = customerID.HasValue ?
                new System.Data.Objects.ObjectParameter("CustomerID", customerID) :
                new System.Data.Objects.ObjectParameter("CustomerID", typeof(int));

            // Three parameters: CompanyName, CreatedByUserID and CustomerID.
            return base.ExecuteFunction<Nullable<decimal>>("cas_spReworkCompanyInsert", companyNameParameter, createdByUserIDParameter, customerIDParameter);
        }
    
        /// <summary>
        /// Only the company name can be changed through this call; customer and enabled state use
        /// other methods.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> cas_spReworkCompanyUpdateByID(Nullable<int> reworkCompanyID, string companyName)
        {

            var reworkCompanyIDParameter = reworkCompanyID.HasValue ?
                new System.Data.Objects.ObjectParameter("ReworkCompanyID", reworkCompanyID) :
                new System.Data.Objects.ObjectParameter("ReworkCompanyID", typeof(int));

            var companyNameParameter = companyName != null ?
                new System.Data.Objects.ObjectParameter("CompanyName", companyName) :
                new System.Data.Objects.ObjectParameter("CompanyName", typeof(string));

            // A null companyName is forwarded as a database null, not blocked here.
            return base.ExecuteFunction<Nullable<int>>("cas_spReworkCompanyUpdateByID", reworkCompanyIDParameter, companyNameParameter);
        }
    
        /// <summary>
        /// Parameterless fetch of all rework companies; a customer-filtered form is
        /// cas_spReworkCompanyFetchAllByCustomerID.
        /// </summary>
        public System.Data.Objects.ObjectResult<cas_spReworkCompanyFetchAll_Result> cas_spReworkCompanyFetchAll()
        {

            return base.ExecuteFunction<cas_spReworkCompanyFetchAll_Result>("cas_spReworkCompanyFetchAll");
        }
    
        /// <summary>
        /// Report query over a date range and plant location; both bounds are optional here and are
        /// sent as typed nulls when missing.
        /// </summary>
        public System.Data.Objects.ObjectResult<cas_spRPTVINScannedByRangeAndHoldCode_Result> cas_spRPTVINScannedByRangeAndHoldCode(Nullable<System.DateTime> beginDate, Nullable<System.DateTime> endDate, Nullable<int> originPlantLocationID)
        {

            var beginDateParameter = beginDate.HasValue ?
                new System.Data.Objects.ObjectParameter("BeginDate", beginDate) :
                new System.Data.Objects.ObjectParameter("BeginDate", typeof(System.DateTime));

            var endDateParameter = endDate.HasValue ?
                new System.Data.Objects.ObjectParameter("EndDate", endDate) :
                new System.Data.Objects.ObjectParameter("EndDate", typeof(System.DateTime));

            var originPlantLocationIDParameter = originPlantLocationID.HasValue ?
                new System.Data.Objects.ObjectParameter("OriginPlantLocationID", originPlantLocationID) :
                new System.Data.Objects.ObjectParameter("OriginPlantLocationID", typeof(int));

            // Rows map to cas_spRPTVINScannedByRangeAndHoldCode_Result.
            return base.ExecuteFunction<cas_spRPTVINScannedByRangeAndHoldCode_Result>("cas_spRPTVINScannedByRangeAndHoldCode", beginDateParameter, endDateParameter, originPlantLocationIDParameter);
        }
    
        /// <summary>
        /// Counterpart to the disable call; it sends only the company id.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> cas_spReworkCompanyEnableByID(Nullable<int> reworkCompanyID)
        {

            var reworkCompanyIDParameter = reworkCompanyID.HasValue ?
                new System.Data.Objects.ObjectParameter("ReworkCompanyID", reworkCompanyID) :
                new System.Data.Objects.ObjectParameter("ReworkCompanyID", typeof(int));

            return base.ExecuteFunction<Nullable<int>>("cas_spReworkCompanyEnableByID", reworkCompanyIDParameter);
        }
    
        /// <summary>
        /// ShowInactive is a nullable bool, so there are three cases: true, false, and null, which
        /// is sent as a valueless bool parameter and is distinct from false.
        /// </summary>
        public System.Data.Objects.ObjectResult<cas_spProductionHoldStatusFetch_Result> cas_spProductionHoldStatusFetch(Nullable<bool> showInactive)
        {

            var showInactiveParameter = showInactive.HasValue ?
                new System.Data.Objects.ObjectParameter("ShowInactive", showInactive) :
                new System.Data.Objects.ObjectParameter("ShowInactive", typeof(bool));

            return base.ExecuteFunction<cas_spProductionHoldStatusFetch_Result>("cas_spProductionHoldStatusFetch", showInactiveParameter);
        }
    
        /// <summary>
        /// Single hold status lookup by key; an empty sequence means no match.
        /// </summary>
        public System.Data.Objects.ObjectResult<cas_spProductionHoldStatusFetchByID_Result> cas_spProductionHoldStatusFetchByID(Nullable<int> iD)
        {

            var iDParameter = iD.HasValue ?
                new System.Data.Objects.ObjectParameter("ID", iD) :
                new System.Data.Objects.ObjectParameter("ID", typeof(int));

            return base.ExecuteFunction<cas_spProductionHoldStatusFetchByID_Result>("cas_spProductionHoldStatusFetchByID", iDParameter);
        }
    
        /// <summary>
        /// Hold status insert; returns nullable decimals like the other inserts in this class.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<decimal>> cas_spProductionHoldStatusInsert(string holdStatusCode, string description, Nullable<int> createdByUserID, Nullable<int> customerID)
        {

            var holdStatusCodeParameter = holdStatusCode != null ?
                new System.Data.Objects.ObjectParameter("HoldStatusCode", holdStatusCode) :
                new System.Data.Objects.ObjectParameter("HoldStatusCode", typeof(string));

            var descriptionParameter = description != null ?
                new System.Data.Objects.ObjectParameter("Description", description) :
                new System.Data.Objects.ObjectParameter("Description", typeof(string));

            var createdByUserIDParameter = createdByUserID.HasValue ?
                new System.Data.Objects.ObjectParameter("CreatedByUserID", createdByUserID) :
                new System.Data.Objects.ObjectParameter("CreatedByUserID", typeof(int));

            var customerIDParameter = customerID.HasValue ?
                new System.Data.Objects.ObjectParameter("CustomerID", customerID) :
                new System.Data.Objects.ObjectParameter("CustomerID", typeof(int));

            return base.ExecuteFunction<Nullable<decimal>>("cas_spProductionHoldStatusInsert", holdStatusCodeParameter, descriptionParameter, createdByUserIDParameter, customerIDParameter);
        }
    
        /// <summary>
        /// Argument order here puts the id last, unlike most other update methods that take the id
        /// first, so positional callers must take care.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> cas_spProductionHoldStatusUpdateByID(string holdStatusCode, string description, Nullable<int> iD)
        {

            var holdStatusCodeParameter = holdStatusCode != null ?
                new System.Data.Objects.ObjectParameter("HoldStatusCode", holdStatusCode) :
                new System.Data.Objects.ObjectParameter("HoldStatusCode", typeof(string));

            var descriptionParameter = description != null ?
                new System.Data.Objects.ObjectParameter("Description", description) :
                new System.Data.Objects.ObjectParameter("Description", typeof(string));

            var iDParameter = iD.HasValue ?
                new System.Data.Objects.ObjectParameter("ID", iD) :
                new System.Data.Objects.ObjectParameter("ID", typeof(int));

            // Parameters are passed as HoldStatusCode, Description, ID.
            return base.ExecuteFunction<Nullable<int>>("cas_spProductionHoldStatusUpdateByID", holdStatusCodeParameter, descriptionParameter, iDParameter);
        }
    
        /// <summary>
        /// Disables a hold status and records the disabling user;
        /// cas_spProductionHoldStatusEnableByID reverses it with the id alone.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> cas_spProductionHoldStatusDisableByID(Nullable<int> iD, Nullable<int> disabledByUserID)
        {

            var iDParameter = iD.HasValue ?
                new System.Data.Objects.ObjectParameter("ID", iD) :
                new System.Data.Objects.ObjectParameter("ID", typeof(int));

            var disabledByUserIDParameter = disabledByUserID.HasValue ?
                new System.Data.Objects.ObjectParameter("DisabledByUserID", disabledByUserID) :
                new System.Data.Objects.ObjectParameter("DisabledByUserID", typeof(int));

            return base.ExecuteFunction<Nullable<int>>("cas_spProductionHoldStatusDisableByID", iDParameter, disabledByUserIDParameter);
        }
    
        /// <summary>
        /// Report over one hold code and plant; holdCode is a string code, not a numeric key.
        /// </summary>
        public System.Data.Objects.ObjectResult<cas_spRPTVINHoldExpectedButNotScanned_Result> cas_spRPTVINHoldExpectedButNotScanned(string holdCode, Nullable<int> originPlantLocationID)
        {

            var holdCodeParameter = holdCode != null ?
                new System.Data.Objects.ObjectParameter("HoldCode", holdCode) :
                new System.Data.Objects.ObjectParameter("HoldCode", typeof(string));

            var originPlantLocationIDParameter = originPlantLocationID.HasValue ?
                new System.Data.Objects.ObjectParameter("OriginPlantLocationID", originPlantLocationID) :
                new System.Data.Objects.ObjectParameter("OriginPlantLocationID", typeof(int));

            return base.ExecuteFunction<cas_spRPTVINHoldExpectedButNotScanned_Result>("cas_spRPTVINHoldExpectedButNotScanned", holdCodeParameter, originPlantLocationIDParameter);
        }
    
        /// <summary>
        /// Companion report to the one above, with the same two parameters and a different result
        /// type.
        /// </summary>
        public System.Data.Objects.ObjectResult<cas_spRPTVINHoldScannedButNotExpected_Result> cas_spRPTVINHoldScannedButNotExpected(string holdCode, Nullable<int> originPlantLocationID)
        {

            var holdCodeParameter = holdCode != null ?
                new System.Data.Objects.ObjectParameter("HoldCode", holdCode) :
                new System.Data.Objects.ObjectParameter("HoldCode", typeof(string));

            var originPlantLocationIDParameter = originPlantLocationID.HasValue ?
                new System.Data.Objects.ObjectParameter("OriginPlantLocationID", originPlantLocationID) :
                new System.Data.Objects.ObjectParameter("OriginPlantLocationID", typeof(int));

            return base.ExecuteFunction<cas_spRPTVINHoldScannedButNotExpected_Result>("cas_spRPTVINHoldScannedButNotExpected", holdCodeParameter, originPlantLocationIDParameter);
        }
    
        /// <summary>
        /// Records a hold against a vehicle with seven inputs, any of which may be null and is then
        /// sent as a typed database null.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<decimal>> cas_spVehicleProductionHoldCodeInsert(Nullable<int> vehicleID, Nullable<int> productionHoldCodeID, Nullable<int> productionHoldStatusID, Nullable<int> reworkCompanyID, Nullable<int> vehicleEventID, string releaseAuthorizationName, Nullable<int> locationID)
        {

            var vehicleIDParameter = vehicleID.HasValue ?
                new System.Data.Objects.ObjectParameter("VehicleID", vehicleID) :
                new System.Data.Objects.ObjectParameter("VehicleID", typeof(int));

            var productionHoldCodeIDParameter = productionHoldCodeID.HasValue ?
                new System.Data.Objects.ObjectParameter("ProductionHoldCodeID", productionHoldCodeID) :
                new System.Data.Objects.ObjectParameter("ProductionHoldCodeID", typeof(int));

            var productionHoldStatusIDParameter = productionHoldStatusID.HasValue ?
                new System.Data.Objects.ObjectParameter("ProductionHoldStatusID", productionHoldStatusID) :
                new System.Data.Objects.ObjectParameter("ProductionHoldStatusID", typeof(int));

            var reworkCompanyIDParameter = reworkCompanyID.HasValue ?
                new System.Data.Objects.ObjectParameter("ReworkCompanyID", reworkCompanyID) :
                new System.Data.Objects.ObjectParameter("ReworkCompanyID", typeof(int));

            var vehicleEventIDParameter = vehicleEventID.HasValue ?
                new System.Data.Objects.ObjectParameter("VehicleEventID", vehicleEventID) :
                new System.Data.Objects.ObjectParameter("VehicleEventID", typeof(int));

            // The only string among the seven inputs; an empty name is sent as "", not as null.
            var releaseAuthorizationNameParameter = releaseAuthorizationName != null ?
                new System.Data.Objects.ObjectParameter("ReleaseAuthorizationName", releaseAuthorizationName) :
                new System.Data.Objects.ObjectParameter("ReleaseAuthorizationName", typeof(string));

            var locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));

            // Returns nullable decimals; callers convert to int for the new key.
            return base.ExecuteFunction<Nullable<decimal>>("cas_spVehicleProductionHoldCodeInsert", vehicleIDParameter, productionHoldCodeIDParameter, productionHoldStatusIDParameter, reworkCompanyIDParameter, vehicleEventIDParameter, releaseAuthorizationNameParameter, locationIDParameter);
        }
    
        /// <summary>
        /// Re-enables a hold status by key.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> cas_spProductionHoldStatusEnableByID(Nullable<int> iD)
        {

            var iDParameter = iD.HasValue ?
                new System.Data.Objects.ObjectParameter("ID", iD) :
                new System.Data.Objects.ObjectParameter("ID", typeof(int));

            return base.ExecuteFunction<Nullable<int>>("cas_spProductionHoldStatusEnableByID", iDParameter);
        }
    
        /// <summary>
        /// Links a vehicle to an expected hold code by numeric ids;
        /// cas_spVehicleExpectedHoldInsertByCode does the same from a code string.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<decimal>> cas_spVehicleExpectedHoldInsert(Nullable<int> vehicleID, Nullable<int> productionHoldCodeID)
        {

            var vehicleIDParameter = vehicleID.HasValue ?
                new System.Data.Objects.ObjectParameter("VehicleID", vehicleID) :
                new System.Data.Objects.ObjectParameter("VehicleID", typeof(int));

            var productionHoldCodeIDParameter = productionHoldCodeID.HasValue ?
                new System.Data.Objects.ObjectParameter("ProductionHoldCodeID", productionHoldCodeID) :
                new System.Data.Objects.ObjectParameter("ProductionHoldCodeID", typeof(int));

            return base.ExecuteFunction<Nullable<decimal>>("cas_spVehicleExpectedHoldInsert", vehicleIDParameter, productionHoldCodeIDParameter);
        }
    
        /// <summary>
        /// Resolves a hold code string to its numeric id; the result is a sequence of nullable
        /// ints, so an unknown code gives an empty sequence or a null element, depending on the
        /// procedure.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> cas_spProductionHoldCodeIDFetchByProductionHoldCode(string productionHoldCode)
        {

            var productionHoldCodeParameter = productionHoldCode != null ?
                new System.Data.Objects.ObjectParameter("ProductionHoldCode", productionHoldCode) :
                new System.Data.Objects.ObjectParameter("ProductionHoldCode", typeof(string));

            return base.ExecuteFunction<Nullable<int>>("cas_spProductionHoldCodeIDFetchByProductionHoldCode", productionHoldCodeParameter);
        }
    
        /// <summary>
        /// Three-part lookup returning nullable ints; all three keys are optional at this layer.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> cas_spVehicleProductionHoldCodeIDFetchByVehicleIDProductionHoldCodeID(Nullable<int> vehicleID, Nullable<int> productionHoldCodeID, Nullable<int> productionHoldStatusID)
        {

            var vehicleIDParameter = vehicleID.HasValue ?
                new System.Data.Objects.ObjectParameter("VehicleID", vehicleID) :
                new System.Data.Objects.ObjectParameter("VehicleID", typeof(int));

            var productionHoldCodeIDParameter = productionHoldCodeID.HasValue ?
                new System.Data.Objects.ObjectParameter("ProductionHoldCodeID", productionHoldCodeID) :
                new System.Data.Objects.ObjectParameter("ProductionHoldCodeID", typeof(int));

            var productionHoldStatusIDParameter = productionHoldStatusID.HasValue ?
                new System.Data.Objects.ObjectParameter("ProductionHoldStatusID", productionHoldStatusID) :
                new System.Data.Objects.ObjectParameter("ProductionHoldStatusID", typeof(int));

            return base.ExecuteFunction<Nullable<int>>("cas_spVehicleProductionHoldCodeIDFetchByVehicleIDProductionHoldCodeID", vehicleIDParameter, productionHoldCodeIDParameter, productionHoldStatusIDParameter);
        }
    
        /// <summary>
        /// Parameterless fetch; rows map to cas_spVehicleProductionHoldCodeFetchUnsent_Result.
        /// </summary>
        public System.Data.Objects.ObjectResult<cas_spVehicleProductionHoldCodeFetchUnsent_Result> cas_spVehicleProductionHoldCodeFetchUnsent()
        {

            return base.ExecuteFunction<cas_spVehicleProductionHoldCodeFetchUnsent_Result>("cas_spVehicleProductionHoldCodeFetchUnsent");
        }
    
        /// <summary>
        /// Takes one record id and forwards it to the procedure; a null id is sent as a typed
        /// database null.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> cas_spVehicleProductionHoldCodeUpdateEDIDateSent(Nullable<int> vehicleProductionHoldCodeID)
        {

            var vehicleProductionHoldCodeIDParameter = vehicleProductionHoldCodeID.HasValue ?
                new System.Data.Objects.ObjectParameter("VehicleProductionHoldCodeID", vehicleProductionHoldCodeID) :
                new System.Data.Objects.ObjectParameter("VehicleProductionHoldCodeID", typeof(int));

            return base.ExecuteFunction<Nullable<int>>("cas_spVehicleProductionHoldCodeUpdateEDIDateSent", vehicleProductionHoldCodeIDParameter);
        }
    
        /// <summary>
        /// Per-code report filtered by plant location; both filters go as typed nulls when missing.
        /// </summary>
        public System.Data.Objects.ObjectResult<cas_spVehicleExpectedAndScannedByProductionHoldCode_Result> cas_spVehicleExpectedAndScannedByProductionHoldCode(string productionHoldCode, Nullable<int> originPlantLocationID)
        {

            var productionHoldCodeParameter = productionHoldCode != null ?
                new System.Data.Objects.ObjectParameter("ProductionHoldCode", productionHoldCode) :
                new System.Data.Objects.ObjectParameter("ProductionHoldCode", typeof(string));

            var originPlantLocationIDParameter = originPlantLocationID.HasValue ?
                new System.Data.Objects.ObjectParameter("OriginPlantLocationID", originPlantLocationID) :
                new System.Data.Objects.ObjectParameter("OriginPlantLocationID", typeof(int));

            return base.ExecuteFunction<cas_spVehicleExpectedAndScannedByProductionHoldCode_Result>("cas_spVehicleExpectedAndScannedByProductionHoldCode", productionHoldCodeParameter, originPlantLocationIDParameter);
        }
    
        /// <summary>
        /// Summary report with the same two inputs as the report above and a different result type.
        /// </summary>
        public System.Data.Objects.ObjectResult<cas_spProductionHoldStatusSummaryByProductionHoldCode_Result> cas_spProductionHoldStatusSummaryByProductionHoldCode(string productionHoldCode, Nullable<int> originPlantLocationID)
        {

            var productionHoldCodeParameter = productionHoldCode != null ?
                new System.Data.Objects.ObjectParameter("ProductionHoldCode", productionHoldCode) :
                new System.Data.Objects.ObjectParameter("ProductionHoldCode", typeof(string));

            var originPlantLocationIDParameter = originPlantLocationID.HasValue ?
                new System.Data.Objects.ObjectParameter("OriginPlantLocationID", originPlantLocationID) :
                new System.Data.Objects.ObjectParameter("OriginPlantLocationID", typeof(int));

            return base.ExecuteFunction<cas_spProductionHoldStatusSummaryByProductionHoldCode_Result>("cas_spProductionHoldStatusSummaryByProductionHoldCode", productionHoldCodeParameter, originPlantLocationIDParameter);
        }
    
        /// <summary>
        /// The C# argument and parameter are both named LocationID even though the procedure name
        /// mentions the origin plant location; the quoted name is what must match.
        /// </summary>
        public System.Data.Objects.ObjectResult<cas_spProductionHoldCodeFetchActiveByOriginPlantLocationID_Result> cas_spProductionHoldCodeFetchActiveByOriginPlantLocationID(Nullable<int> locationID)
        {

            var locationIDParameter = locationID.HasValue ?
                new System.Data.Objects.ObjectParameter("LocationID", locationID) :
                new System.Data.Objects.ObjectParameter("LocationID", typeof(int));

            return base.ExecuteFunction<cas_spProductionHoldCodeFetchActiveByOriginPlantLocationID_Result>("cas_spProductionHoldCodeFetchActiveByOriginPlantLocationID", locationIDParameter);
        }
    
        /// <summary>
        /// Same ShowInactive three-way rule as cas_spProductionHoldStatusFetch, plus an optional
        /// customer filter.
        /// </summary>
        public System.Data.Objects.ObjectResult<cas_spProductionHoldStatusFetchByCustomerID_Result> cas_spProductionHoldStatusFetchByCustomerID(Nullable<bool> showInactive, Nullable<int> customerID)
        {

            var showInactiveParameter = showInactive.HasValue ?
                new System.Data.Objects.ObjectParameter("ShowInactive", showInactive) :
                new System.Data.Objects.ObjectParameter("ShowInactive", typeof(bool));

            var customerIDParameter = customerID.HasValue ?
                new System.Data.Objects.ObjectParameter("CustomerID", customerID) :
                new System.Data.Objects.ObjectParameter("CustomerID", typeof(int));

            return base.ExecuteFunction<cas_spProductionHoldStatusFetchByCustomerID_Result>("cas_spProductionHoldStatusFetchByCustomerID", showInactiveParameter, customerIDParameter);
        }
    
        /// <summary>
        /// Customer-filtered form of cas_spReworkCompanyFetchAll; a null customerID is sent as a
        /// database null.
        /// </summary>
        public System.Data.Objects.ObjectResult<cas_spReworkCompanyFetchAllByCustomerID_Result> cas_spReworkCompanyFetchAllByCustomerID(Nullable<int> customerID)
        {

            var customerIDParameter = customerID.HasValue ?
                new System.Data.Objects.ObjectParameter("CustomerID", customerID) :
                new System.Data.Objects.ObjectParameter("CustomerID", typeof(int));

            return base.ExecuteFunction<cas_spReworkCompanyFetchAllByCustomerID_Result>("cas_spReworkCompanyFetchAllByCustomerID", customerIDParameter);
        }
    
        /// <summary>
        /// Returns nullable ints, unlike cas_spVehicleExpectedHoldInsert, which returns nullable
        /// decimals, so callers of the two read different result types.
        /// </summary>
        public System.Data.Objects.ObjectResult<Nullable<int>> cas_spVehicleExpectedHoldInsertByCode(Nullable<int> vehicleID, string productionHoldCode)
        {

            var vehicleIDParameter = vehicleID.HasValue ?
                new System.Data.Objects.ObjectParameter("VehicleID", vehicleID) :
                new System.Data.Objects.ObjectParameter("VehicleID", typeof(int));

            var productionHoldCodeParameter = productionHoldCode != null ?
                new System.Data.Objects.ObjectParameter("ProductionHoldCode", productionHoldCode) :
                new System.Data.Objects.ObjectParameter("ProductionHoldCode", typeof(string));

            // Two parameters: VehicleID and ProductionHoldCode.
            return base.ExecuteFunction<Nullable<int>>("cas_spVehicleExpectedHoldInsertByCode", vehicleIDParameter, productionHoldCodeParameter);
        }
    }
}

/*
 * Wraps six database procedures as typed methods on the entity context. Each method follows the
 * same path: it turns every nullable argument into a named ObjectParameter, passes them with the
 * procedure name to the inherited ExecuteFunction, and returns the resulting ObjectResult, which
 * can be enumerated only once. The methods share no state beyond the context itself, so they may
 * be called in any order. Rows come back either as generated result classes or as single nullable
 * scalars.
 */
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    using System;
    using System.Data.EntityClient;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    using System.Xml.Serialization;
    using Melsabex.RALDERIA.EltaVik.Entity;

    
    #region Contexts
    
    /// <summary>
    /// No Metadata Documentation available.
    /// </summary>
    public partial class RALDERIA_dbo_Entities : BaseContext
    {
        /// <summary>
        /// Sends a rule update of twelve values and returns the procedure's result as a sequence of
        /// nullable ints. Each argument gets its own parameter whose name matches the function
        /// import, so renaming a string here breaks the call at run time rather than at compile
        /// time. A missing argument becomes a typed parameter with no value, so the database
        /// receives NULL. For example, passing active as null produces ObjectParameter("Active",
        /// typeof(bool)) and not a bool value.
        /// </summary>
        public ObjectResult<Nullable<int>> spPreBayRuleUpdate_EF(Nullable<int> preBayRuleID, Nullable<int> preBayRuleGroupID, Nullable<bool> active, Nullable<int> priority, string vINMask, string productionStatus, string routeCode, string dealerCode, Nullable<System.DateTime> beginDate, Nullable<System.DateTime> endDate, Nullable<int> userID, string wildcard)
        {
            ObjectParameter preBayRuleIDParameter;
    
            // The value constructor infers the parameter type from the value, and a null has no
            // type to infer from. The else branch therefore names the type explicitly and leaves
            // the value empty.
            if (preBayRuleID.HasValue)
                preBayRuleIDParameter = new ObjectParameter("PreBayRuleID", preBayRuleID);
            else
                preBayRuleIDParameter = new ObjectParameter("PreBayRuleID", typeof(int));
    
            ObjectParameter preBayRuleGroupIDParameter;
    
            if (preBayRuleGroupID.HasValue)
                preBayRuleGroupIDParameter = new ObjectParameter("PreBayRuleGroupID", preBayRuleGroupID);
            else
                preBayRuleGroupIDParameter = new ObjectParameter("PreBayRuleGroupID", typeof(int));
    
            ObjectParameter activeParameter;
    
            if (active.HasValue)
                activeParameter = new ObjectParameter("Active", active);
            else
                activeParameter = new ObjectParameter("Active", typeof(bool));
    
            ObjectParameter priorityParameter;
    
            if (priority.HasValue)
                priorityParameter = new ObjectParameter("Priority", priority);
            else
                priorityParameter = new ObjectParameter("Priority", typeof(int));
    
            ObjectParameter vINMaskParameter;
    
            // Strings are tested only against null, so an empty string "" is sent as a real empty
            // value and not as NULL.
            if (vINMask != null)
                vINMaskParameter = new ObjectParameter("VINMask", vINMask);
            else
                vINMaskParameter = new ObjectParameter("VINMask", typeof(string));
    
            ObjectParameter productionStatusParameter;
    
            if (productionStatus != null)
                productionStatusParameter = new ObjectParameter("ProductionStatus", productionStatus);
            else
                productionStatusParameter = new ObjectParameter("ProductionStatus", typeof(string));
    
            ObjectParameter routeCodeParameter;
    
            if (routeCode != null)
                routeCodeParameter = new ObjectParameter("RouteCode", routeCode);
            else
                routeCodeParameter = new ObjectParameter("RouteCode", typeof(string));
    
            ObjectParameter dealerCodeParameter;
    
            if (dealerCode != null)
                dealerCodeParameter = new ObjectParameter("DealerCode", dealerCode);
            else
                dealerCodeParameter = new ObjectParameter("DealerCode", typeof(string));
    
            // Dates follow the same rule as the ints: a date with no value becomes a
            // DateTime-typed parameter with no value, so the database receives a NULL date and not
            // a default date.
            ObjectParameter beginDateParameter;
    
            if (beginDate.HasValue)
                beginDateParameter = new ObjectParameter("BeginDate", beginDate);
            else
                beginDateParameter = new ObjectParameter("BeginDate", typeof(System.DateTime));
    
            ObjectParameter endDateParameter;
    
            if (endDate.HasValue)
                endDateParameter = new ObjectParameter("EndDate", endDate);
            else
                endDateParameter = new ObjectParameter("EndDate", typeof(System.DateTime));
    
            ObjectParameter userIDParameter;
    
            if (userID.HasValue)
                userIDParameter = new ObjectParameter("UserID", userID);
            else
                userIDParameter = new ObjectParameter("UserID", typeof(int));
    
            ObjectParameter wildcardParameter;
    
            // The wildcard goes through unchanged, and any pattern characters it holds are left
            // for the procedure to read.
            if (wildcard != null)
                wildcardParameter = new ObjectParameter("Wildcard", wildcard);
            else
                wildcardParameter = new ObjectParameter("Wildcard", typeof(string));
    
            // The argument order here follows the parameter list above. This procedure name and
            // the name of every parameter must exist in the model's function import for the call
            // to succeed.
            return ExecuteFunction<Nullable<int>>("spPreBayRuleUpdate_EF", preBayRuleIDParameter, preBayRuleGroupIDParameter, activeParameter, priorityParameter, vINMaskParameter, productionStatusParameter, routeCodeParameter, dealerCodeParameter, beginDateParameter, endDateParameter, userIDParameter, wildcardParameter);
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="locationID">No Metadata Documentation available.</param>
        /// <returns>No Metadata Documentation available.</returns>
        public ObjectResult<spPreBayRuleGroupFetchByLocationID_Result> spPreBayRuleGroupFetchByLocationID(Nullable<int> locationID)
        {
            // The single location filter follows the same null rule, so a missing location is sent
            // as a NULL int.
            ObjectParameter locationIDParameter;
    
            if (locationID.HasValue)
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            else
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
    
            // Each returned row is materialised as spPreBayRuleGroupFetchByLocationID_Result.
            return ExecuteFunction<spPreBayRuleGroupFetchByLocationID_Result>("spPreBayRuleGroupFetchByLocationID", locationIDParameter);
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="vINList">No Metadata Documentation available.</param>
        /// <returns>No Metadata Documentation available.</returns>
        public ObjectResult<spVehicleFleetFetchByVINList_Result> spVehicleFleetFetchByVINList(string vINList)
        {
            // The whole VIN list travels as one string exactly as the caller built it. No
            // splitting or validation takes place on this side.
            ObjectParameter vINListParameter;
    
            if (vINList != null)
                vINListParameter = new ObjectParameter("VINList", vINList);
            else
                vINListParameter = new ObjectParameter("VINList", typeof(string));
    
            // Rows come back typed as spVehicleFleetFetchByVINList_Result, one object per row the
            // procedure returns.
            return ExecuteFunction<spVehicleFleetFetchByVINList_Result>("spVehicleFleetFetchByVINList", vINListParameter);
        }
    
        /// <summary>
        /// Writes one change-log entry and returns the procedure's scalar output, typed as a
        /// nullable decimal rather than an int. Any of the six values may be null and is then sent
        /// as a typed NULL.
        /// </summary>
        public ObjectResult<Nullable<decimal>> spParkZoneRowBayRuleChangeLogInsert(Nullable<int> parkZoneRowBayID, Nullable<int> parkZoneRowID, string actionDescription, Nullable<int> userID, Nullable<int> prebayRuleID, Nullable<int> prebayRuleGroupID)
        {
            ObjectParameter parkZoneRowBayIDParameter;
    
            if (parkZoneRowBayID.HasValue)
                parkZoneRowBayIDParameter = new ObjectParameter("ParkZoneRowBayID", parkZoneRowBayID);
            else
                parkZoneRowBayIDParameter = new ObjectParameter("ParkZoneRowBayID", typeof(int));
    
            ObjectParameter parkZoneRowIDParameter;
    
            if (parkZoneRowID.HasValue)
                parkZoneRowIDParameter = new ObjectParameter("ParkZoneRowID", parkZoneRowID);
            else
                parkZoneRowIDParameter = new ObjectParameter("ParkZoneRowID", typeof(int));
    
            ObjectParameter actionDescriptionParameter;
    
            if (actionDescription != null)
                actionDescriptionParameter = new ObjectParameter("ActionDescription", actionDescription);
            else
                actionDescriptionParameter = new ObjectParameter("ActionDescription", typeof(string));
    
            ObjectParameter userIDParameter;
    
            if (userID.HasValue)
                userIDParameter = new ObjectParameter("UserID", userID);
            else
                userIDParameter = new ObjectParameter("UserID", typeof(int));
    
            // This parameter name uses the casing "PrebayRuleID", which differs from the update
            // method. Each name has to match the parameter of its own function import, not of the
            // other procedure.
            ObjectParameter prebayRuleIDParameter;
    
            if (prebayRuleID.HasValue)
                prebayRuleIDParameter = new ObjectParameter("PrebayRuleID", prebayRuleID);
            else
                prebayRuleIDParameter = new ObjectParameter("PrebayRuleID", typeof(int));
    
            ObjectParameter prebayRuleGroupIDParameter;
    
            if (prebayRuleGroupID.HasValue)
                prebayRuleGroupIDParameter = new ObjectParameter("PrebayRuleGroupID", prebayRuleGroupID);
            else
                prebayRuleGroupIDParameter = new ObjectParameter("PrebayRuleGroupID", typeof(int));
    
            // The parameters are passed in the same order as the method's arguments. The decimal
            // result type must agree with the function import's declared return type.
            return ExecuteFunction<Nullable<decimal>>("spParkZoneRowBayRuleChangeLogInsert", parkZoneRowBayIDParameter, parkZoneRowIDParameter, actionDescriptionParameter, userIDParameter, prebayRuleIDParameter, prebayRuleGroupIDParameter);
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        /// <param name="startDate">No Metadata Documentation available.</param>
        /// <param name="endDate">No Metadata Documentation available.</param>
        /// <param name="period">No Metadata Documentation available.</param>
        /// <returns>No Metadata Documentation available.</returns>
        public ObjectResult<dbo_spSelrozoDeMexicoWholeSaleReport_Result> dbo_spSelrozoDeMexicoWholeSaleReport(Nullable<System.DateTime> startDate, Nullable<System.DateTime> endDate, Nullable<int> period)
        {
            // Builds the report's date range and period. Each value may be absent, in which case
            // the database receives NULL for it.
            ObjectParameter startDateParameter;
    
            if (startDate.HasValue)
                startDateParameter = new ObjectParameter("StartDate", startDate);
            else
                startDateParameter = new ObjectParameter("StartDate", typeof(System.DateTime));
    
            // endDate is a separate local from the start date, so the two bounds can each be null
            // on their own. A range with only a start date, for example, sends a StartDate value
            // and a NULL EndDate.
            ObjectParameter endDateParameter;
    
            if (endDate.HasValue)
                endDateParameter = new ObjectParameter("EndDate", endDate);
            else
                endDateParameter = new ObjectParameter("EndDate", typeof(System.DateTime));
    
            ObjectParameter periodParameter;
    
            // A missing period is sent as an int-typed NULL, the same way as the date bounds.
            if (period.HasValue)
                periodParameter = new ObjectParameter("Period", period);
            else
                periodParameter = new ObjectParameter("Period", typeof(int));
    
            // The call uses the name with the "dbo_" prefix as it stands, so it must match the
            // function import exactly. Rows are materialised as
            // dbo_spSelrozoDeMexicoWholeSaleReport_Result.
            return ExecuteFunction<dbo_spSelrozoDeMexicoWholeSaleReport_Result>("dbo_spSelrozoDeMexicoWholeSaleReport", startDateParameter, endDateParameter, periodParameter);
        }
    
        /// <summary>
        /// Looks up by three ids and returns the procedure's result as a sequence of nullable ints.
        /// A null id is sent as a typed NULL rather than being skipped.
        /// </summary>
        public ObjectResult<Nullable<int>> dbo_spLoadVehicleIDSelectByVehicleIDDestinationIDTransportationModeID(Nullable<int> vehicleID, Nullable<int> destinationID, Nullable<int> transportationModeID)
        {
            ObjectParameter vehicleIDParameter;
    
            if (vehicleID.HasValue)
                vehicleIDParameter = new ObjectParameter("VehicleID", vehicleID);
            else
                vehicleIDParameter = new ObjectParameter("VehicleID", typeof(int));
    
            ObjectParameter destinationIDParameter;
    
            if (destinationID.HasValue)
                destinationIDParameter = new ObjectParameter("DestinationID", destinationID);
            else
                destinationIDParameter = new ObjectParameter("DestinationID", typeof(int));
    
            ObjectParameter transportationModeIDParameter;
    
            // The third id follows the same HasValue test as the other two, so every combination
            // of present and missing ids reaches the procedure.
            if (transportationModeID.HasValue)
                transportationModeIDParameter = new ObjectParameter("TransportationModeID", transportationModeID);
            else
                transportationModeIDParameter = new ObjectParameter("TransportationModeID", typeof(int));
    
            // The three parameters are passed in the order vehicle, destination, transportation
            // mode. A caller that needs a single value must enumerate the ObjectResult and cannot
            // enumerate it a second time.
            return ExecuteFunction<Nullable<int>>("dbo_spLoadVehicleIDSelectByVehicleIDDestinationIDTransportationModeID", vehicleIDParameter, destinationIDParameter, transportationModeIDParameter);
        }
    }

    #endregion
}

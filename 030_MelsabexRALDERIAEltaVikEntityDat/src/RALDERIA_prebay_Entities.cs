/*
 * Wraps a data context for the prebay schema and exposes each stored-procedure function import as
 * a typed C# method. Every method takes the same path: each argument becomes an ObjectParameter,
 * carrying the real value when the argument has one and a typed database null when it does not.
 * The procedure name and those parameters then go to the base class's ExecuteFunction, and the
 * method returns the ObjectResult it gets back. The query methods yield rows of the matching
 * _Result entity types. The three insert methods yield a nullable decimal, and the other add,
 * update, remove, delete and bulk methods yield a nullable int. The methods share no state beyond
 * the context itself, and no call order is required between them.
 */
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using System.Data.EntityClient;
    using System.Xml.Serialization;


    #region Contexts
    /// <summary>
    /// No Metadata Documentation available.
    /// </summary>
    public class RALDERIA_prebay_Entities : BaseContext
    {
        /// <summary>
        /// Passed to the base constructor as its connection-string argument by the parameterless
        /// constructor. It holds the same text as ContainerName, so renaming one without the other
        /// changes only that one argument.
        /// </summary>
        public const string ConnectionString = "RALDERIA_prebay_Entities";
        /// <summary>
        /// Default container name handed to the base constructor by every constructor overload.
        /// Function-import names given to ExecuteFunction are resolved against the model, so this
        /// must keep matching the model's container for those calls to resolve.
        /// </summary>
        public const string ContainerName = "RALDERIA_prebay_Entities";

        #region Constructors

        /// <summary>
        /// Initialize a new RALDERIA_prebay_Entities object.
        /// </summary>
        public RALDERIA_prebay_Entities() : 
                base(ConnectionString, ContainerName)
        {
        // All three constructors set this same flag, so every instance has lazy loading on
        // whichever overload created it. Navigation properties on entities then load when first
        // read, and the context has to stay undisposed until then.
        this.ContextOptions.LazyLoadingEnabled = true;
        }

        /// <summary>
        /// Initialize a new RALDERIA_prebay_Entities object.
        /// </summary>
        public RALDERIA_prebay_Entities(string connectionString) : 
                base(connectionString, ContainerName)
        {
        // Same lazy-loading setting as the parameterless constructor. Here the caller's connection
        // string replaces the ConnectionString constant, while the container name stays the fixed
        // ContainerName.
        this.ContextOptions.LazyLoadingEnabled = true;
        }

        /// <summary>
        /// Initialize a new RALDERIA_prebay_Entities object.
        /// </summary>
        public RALDERIA_prebay_Entities(EntityConnection connection) : 
                base(connection, ContainerName)
        {
        // Same lazy-loading setting again. This overload takes an already built EntityConnection
        // instead of a string, so the caller creates that connection and decides its lifetime.
        this.ContextOptions.LazyLoadingEnabled = true;
        }

        #endregion
        #region Function Imports

        /// <summary>
        /// Runs the rule-by-id procedure and returns its rows as
        /// prebay_spPreBayRuleFetchByID_Result. Like every method here, the returned ObjectResult
        /// can be enumerated only once, so a caller that needs the rows twice must copy them, for
        /// example with ToList, first.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.prebay_spPreBayRuleFetchByID_Result> prebay_spPreBayRuleFetchByID(Nullable<int> preBayRuleID)
        {

            // Each method builds one ObjectParameter per argument, in the same order the arguments
            // are later passed to ExecuteFunction.
            ObjectParameter preBayRuleIDParameter;

            // A value is sent only when the nullable argument has one. For example, 5 becomes
            // PreBayRuleID = 5, typed from the boxed int.
            if (preBayRuleID.HasValue)
            {
                preBayRuleIDParameter = new ObjectParameter("PreBayRuleID", preBayRuleID);
            }
            else
            {
                // Null takes this branch. An ObjectParameter built from a null value could not
                // infer a type, so the type is given explicitly, and the procedure receives a
                // database null typed as int. The same two-branch pattern repeats for every
                // argument in the methods below.
                preBayRuleIDParameter = new ObjectParameter("PreBayRuleID", typeof(int));
            }


            // The name passed here must match the function import in the model exactly. The
            // parameter name "PreBayRuleID" must likewise match that import's parameter, because
            // the names are passed exactly as written.
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.prebay_spPreBayRuleFetchByID_Result>("prebay_spPreBayRuleFetchByID", preBayRuleIDParameter);
        }

        /// <summary>
        /// Returns the rows tied to one prebay rule. The parameter is spelled "PrebayRuleID" here,
        /// unlike "PreBayRuleID" in the method above, and each spelling has to match its own
        /// import.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.prebay_spParkZoneRowFetchByPrebayRuleID_Result> prebay_spParkZoneRowFetchByPrebayRuleID(Nullable<int> prebayRuleID)
        {

            ObjectParameter prebayRuleIDParameter;

            if (prebayRuleID.HasValue)
            {
                prebayRuleIDParameter = new ObjectParameter("PrebayRuleID", prebayRuleID);
            }
            else
            {
                prebayRuleIDParameter = new ObjectParameter("PrebayRuleID", typeof(int));
            }


            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.prebay_spParkZoneRowFetchByPrebayRuleID_Result>("prebay_spParkZoneRowFetchByPrebayRuleID", prebayRuleIDParameter);
        }

        /// <summary>
        /// Returns the prebay rules for one location id. A null id is still sent as a typed int
        /// null; how the procedure treats that null is decided on the database side.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.prebay_spPreBayRuleFetchByLocationID_Result> prebay_spPreBayRuleFetchByLocationID(Nullable<int> locationID)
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


            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.prebay_spPreBayRuleFetchByLocationID_Result>("prebay_spPreBayRuleFetchByLocationID", locationIDParameter);
        }

        /// <summary>
        /// Returns the prebay rules that belong to one rule group. The parameter name
        /// "PreBayRuleGroupID" is shared with prebay_spPreBayRuleGroupFetchByID and
        /// prebay_spPreBayRuleGroupDelete.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.prebay_spPreBayRuleFetchByPreBayRuleGroupID_Result> prebay_spPreBayRuleFetchByPreBayRuleGroupID(Nullable<int> preBayRuleGroupID)
        {

            ObjectParameter preBayRuleGroupIDParameter;

            if (preBayRuleGroupID.HasValue)
            {
                preBayRuleGroupIDParameter = new ObjectParameter("PreBayRuleGroupID", preBayRuleGroupID);
            }
            else
            {
                preBayRuleGroupIDParameter = new ObjectParameter("PreBayRuleGroupID", typeof(int));
            }


            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.prebay_spPreBayRuleFetchByPreBayRuleGroupID_Result>("prebay_spPreBayRuleFetchByPreBayRuleGroupID", preBayRuleGroupIDParameter);
        }

        /// <summary>
        /// Returns the rows assigned to a group. The argument is sent as "GroupID", the same name
        /// used by prebay_spPrebayRuleGroupAddRows and prebay_spPrebayRuleGroupRemoveRows.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.prebay_spPrebayRuleGroupFetchRows_Result> prebay_spPrebayRuleGroupFetchRows(Nullable<int> groupID)
        {

            ObjectParameter groupIDParameter;

            if (groupID.HasValue)
            {
                groupIDParameter = new ObjectParameter("GroupID", groupID);
            }
            else
            {
                groupIDParameter = new ObjectParameter("GroupID", typeof(int));
            }


            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.prebay_spPrebayRuleGroupFetchRows_Result>("prebay_spPrebayRuleGroupFetchRows", groupIDParameter);
        }

        /// <summary>
        /// Returns the rows the procedure reports as available to assign for one rule. It uses the
        /// same "PrebayRuleID" parameter as prebay_spParkZoneRowFetchByPrebayRuleID but maps to a
        /// different _Result type.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.prebay_spParkZoneRowFetchAvailableToAssignByRuleID_Result> prebay_spParkZoneRowFetchAvailableToAssignByRuleID(Nullable<int> prebayRuleID)
        {

            ObjectParameter prebayRuleIDParameter;

            if (prebayRuleID.HasValue)
            {
                prebayRuleIDParameter = new ObjectParameter("PrebayRuleID", prebayRuleID);
            }
            else
            {
                prebayRuleIDParameter = new ObjectParameter("PrebayRuleID", typeof(int));
            }


            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.prebay_spParkZoneRowFetchAvailableToAssignByRuleID_Result>("prebay_spParkZoneRowFetchAvailableToAssignByRuleID", prebayRuleIDParameter);
        }

        /// <summary>
        /// Returns a single group's data by id as prebay_spPreBayRuleGroupFetchByID_Result rows. An
        /// id that matches nothing simply gives an empty enumeration on the C# side.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.prebay_spPreBayRuleGroupFetchByID_Result> prebay_spPreBayRuleGroupFetchByID(Nullable<int> preBayRuleGroupID)
        {

            ObjectParameter preBayRuleGroupIDParameter;

            if (preBayRuleGroupID.HasValue)
            {
                preBayRuleGroupIDParameter = new ObjectParameter("PreBayRuleGroupID", preBayRuleGroupID);
            }
            else
            {
                preBayRuleGroupIDParameter = new ObjectParameter("PreBayRuleGroupID", typeof(int));
            }


            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.prebay_spPreBayRuleGroupFetchByID_Result>("prebay_spPreBayRuleGroupFetchByID", preBayRuleGroupIDParameter);
        }

        /// <summary>
        /// Adds rows to a group. The row ids travel as one string, not a collection, so the list
        /// format is whatever the procedure parses; this method passes the string through
        /// unchanged. The procedure's single result column comes back as a nullable int.
        /// </summary>
        public ObjectResult<Nullable<int>> prebay_spPrebayRuleGroupAddRows(Nullable<int> groupID, string rowIDList, Nullable<bool> descBayPriority, Nullable<int> userID)
        {

            ObjectParameter groupIDParameter;

            if (groupID.HasValue)
            {
                groupIDParameter = new ObjectParameter("GroupID", groupID);
            }
            else
            {
                groupIDParameter = new ObjectParameter("GroupID", typeof(int));
            }


            ObjectParameter rowIDListParameter;

            // Reference-type arguments are tested with != null instead of HasValue. An empty
            // string is not null, so it is sent as an empty value rather than as a database null.
            if (rowIDList != null)
            {
                rowIDListParameter = new ObjectParameter("RowIDList", rowIDList);
            }
            else
            {
                rowIDListParameter = new ObjectParameter("RowIDList", typeof(string));
            }


            ObjectParameter descBayPriorityParameter;

            if (descBayPriority.HasValue)
            {
                // The parameter names "descBayPriority" and "userID" are lower-camel here while
                // "GroupID" and "RowIDList" are not. Each name must match the import exactly as
                // written, so keep the casing when editing.
                descBayPriorityParameter = new ObjectParameter("descBayPriority", descBayPriority);
            }
            else
            {
                descBayPriorityParameter = new ObjectParameter("descBayPriority", typeof(bool));
            }


            ObjectParameter userIDParameter;

            if (userID.HasValue)
            {
                // The user id is forwarded like the other arguments; any use of it, such as
                // recording who made the change, happens inside the procedure.
                userIDParameter = new ObjectParameter("userID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("userID", typeof(int));
            }


            // The four parameters are passed in the same order the method declares its arguments:
            // group, row list, priority flag, user.
            return base.ExecuteFunction<Nullable<int>>("prebay_spPrebayRuleGroupAddRows", groupIDParameter, rowIDListParameter, descBayPriorityParameter, userIDParameter);
        }

        /// <summary>
        /// Rule-level counterpart of prebay_spPrebayRuleGroupAddRows, with the same argument shape.
        /// The first parameter is "RuleID" instead of "GroupID", and it keeps the same lower-camel
        /// "descBayPriority" and "userID" names.
        /// </summary>
        public ObjectResult<Nullable<int>> prebay_spPrebayRuleAddRows(Nullable<int> ruleID, string rowIDList, Nullable<bool> descBayPriority, Nullable<int> userID)
        {

            ObjectParameter ruleIDParameter;

            if (ruleID.HasValue)
            {
                ruleIDParameter = new ObjectParameter("RuleID", ruleID);
            }
            else
            {
                ruleIDParameter = new ObjectParameter("RuleID", typeof(int));
            }


            ObjectParameter rowIDListParameter;

            if (rowIDList != null)
            {
                rowIDListParameter = new ObjectParameter("RowIDList", rowIDList);
            }
            else
            {
                rowIDListParameter = new ObjectParameter("RowIDList", typeof(string));
            }


            ObjectParameter descBayPriorityParameter;

            if (descBayPriority.HasValue)
            {
                descBayPriorityParameter = new ObjectParameter("descBayPriority", descBayPriority);
            }
            else
            {
                descBayPriorityParameter = new ObjectParameter("descBayPriority", typeof(bool));
            }


            ObjectParameter userIDParameter;

            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("userID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("userID", typeof(int));
            }


            // The result is the procedure's single column read as a nullable int, so a null row
            // value arrives as null rather than 0.
            return base.ExecuteFunction<Nullable<int>>("prebay_spPrebayRuleAddRows", ruleIDParameter, rowIDListParameter, descBayPriorityParameter, userIDParameter);
        }

        /// <summary>
        /// Fetches one bay by its id as prebay_spParkZoneRowBayFetch_Result rows. The
        /// "ParkZoneRowBayID" name is reused by prebay_spParkZoneRowBayUpdate.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.prebay_spParkZoneRowBayFetch_Result> prebay_spParkZoneRowBayFetch(Nullable<int> parkZoneRowBayID)
        {

            ObjectParameter parkZoneRowBayIDParameter;

            if (parkZoneRowBayID.HasValue)
            {
                parkZoneRowBayIDParameter = new ObjectParameter("ParkZoneRowBayID", parkZoneRowBayID);
            }
            else
            {
                parkZoneRowBayIDParameter = new ObjectParameter("ParkZoneRowBayID", typeof(int));
            }


            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.prebay_spParkZoneRowBayFetch_Result>("prebay_spParkZoneRowBayFetch", parkZoneRowBayIDParameter);
        }

        /// <summary>
        /// Inserts a bay with eight arguments, each mapped to a typed value or a typed null. Its
        /// result is a nullable decimal, not an int, so a caller wanting an int must convert it,
        /// for example (int?)value.
        /// </summary>
        public ObjectResult<Nullable<decimal>> prebay_spParkZoneRowBayInsert(Nullable<int> parkZoneRowID, string bay, Nullable<int> vehicleLocationID, Nullable<int> order, Nullable<bool> active, Nullable<bool> blocked, string lotGroupName, Nullable<int> parkZoneRowBayStatusID)
        {

            ObjectParameter parkZoneRowIDParameter;

            if (parkZoneRowID.HasValue)
            {
                parkZoneRowIDParameter = new ObjectParameter("ParkZoneRowID", parkZoneRowID);
            }
            else
            {
                parkZoneRowIDParameter = new ObjectParameter("ParkZoneRowID", typeof(int));
            }


            ObjectParameter bayParameter;

            if (bay != null)
            {
                bayParameter = new ObjectParameter("Bay", bay);
            }
            else
            {
                bayParameter = new ObjectParameter("Bay", typeof(string));
            }


            ObjectParameter vehicleLocationIDParameter;

            if (vehicleLocationID.HasValue)
            {
                vehicleLocationIDParameter = new ObjectParameter("VehicleLocationID", vehicleLocationID);
            }
            else
            {
                vehicleLocationIDParameter = new ObjectParameter("VehicleLocationID", typeof(int));
            }


            ObjectParameter orderParameter;

            if (order.HasValue)
            {
                orderParameter = new ObjectParameter("Order", order);
            }
            else
            {
                orderParameter = new ObjectParameter("Order", typeof(int));
            }


            ObjectParameter activeParameter;

            if (active.HasValue)
            {
                activeParameter = new ObjectParameter("Active", active);
            }
            else
            {
                activeParameter = new ObjectParameter("Active", typeof(bool));
            }


            ObjectParameter blockedParameter;

            if (blocked.HasValue)
            {
                blockedParameter = new ObjectParameter("Blocked", blocked);
            }
            else
            {
                blockedParameter = new ObjectParameter("Blocked", typeof(bool));
            }


            ObjectParameter lotGroupNameParameter;

            if (lotGroupName != null)
            {
                lotGroupNameParameter = new ObjectParameter("LotGroupName", lotGroupName);
            }
            else
            {
                lotGroupNameParameter = new ObjectParameter("LotGroupName", typeof(string));
            }


            ObjectParameter parkZoneRowBayStatusIDParameter;

            if (parkZoneRowBayStatusID.HasValue)
            {
                parkZoneRowBayStatusIDParameter = new ObjectParameter("ParkZoneRowBayStatusID", parkZoneRowBayStatusID);
            }
            else
            {
                parkZoneRowBayStatusIDParameter = new ObjectParameter("ParkZoneRowBayStatusID", typeof(int));
            }


            // The eight parameters follow the argument order. Bay and LotGroupName are strings
            // sent as string nulls when null, and the status id is an int.
            return base.ExecuteFunction<Nullable<decimal>>("prebay_spParkZoneRowBayInsert", parkZoneRowIDParameter, bayParameter, vehicleLocationIDParameter, orderParameter, activeParameter, blockedParameter, lotGroupNameParameter, parkZoneRowBayStatusIDParameter);
        }

        /// <summary>
        /// Updates a bay with seven arguments. Unlike the insert it has no VehicleLocationID or
        /// ParkZoneRowBayStatusID parameter, so this method cannot change those two values.
        /// </summary>
        public ObjectResult<Nullable<int>> prebay_spParkZoneRowBayUpdate(Nullable<int> parkZoneRowBayID, Nullable<int> parkZoneRowID, string bay, Nullable<int> order, Nullable<bool> active, Nullable<bool> blocked, string lotGroupName)
        {

            ObjectParameter parkZoneRowBayIDParameter;

            if (parkZoneRowBayID.HasValue)
            {
                parkZoneRowBayIDParameter = new ObjectParameter("ParkZoneRowBayID", parkZoneRowBayID);
            }
            else
            {
                parkZoneRowBayIDParameter = new ObjectParameter("ParkZoneRowBayID", typeof(int));
            }


            ObjectParameter parkZoneRowIDParameter;

            if (parkZoneRowID.HasValue)
            {
                parkZoneRowIDParameter = new ObjectParameter("ParkZoneRowID", parkZoneRowID);
            }
            else
            {
                parkZoneRowIDParameter = new ObjectParameter("ParkZoneRowID", typeof(int));
            }


            ObjectParameter bayParameter;

            if (bay != null)
            {
                bayParameter = new ObjectParameter("Bay", bay);
            }
            else
            {
                bayParameter = new ObjectParameter("Bay", typeof(string));
            }


            ObjectParameter orderParameter;

            if (order.HasValue)
            {
                orderParameter = new ObjectParameter("Order", order);
            }
            else
            {
                orderParameter = new ObjectParameter("Order", typeof(int));
            }


            ObjectParameter activeParameter;

            if (active.HasValue)
            {
                activeParameter = new ObjectParameter("Active", active);
            }
            else
            {
                activeParameter = new ObjectParameter("Active", typeof(bool));
            }


            ObjectParameter blockedParameter;

            if (blocked.HasValue)
            {
                blockedParameter = new ObjectParameter("Blocked", blocked);
            }
            else
            {
                blockedParameter = new ObjectParameter("Blocked", typeof(bool));
            }


            ObjectParameter lotGroupNameParameter;

            if (lotGroupName != null)
            {
                lotGroupNameParameter = new ObjectParameter("LotGroupName", lotGroupName);
            }
            else
            {
                lotGroupNameParameter = new ObjectParameter("LotGroupName", typeof(string));
            }


            // Returns the procedure's single column as a nullable int. The first parameter
            // identifies the bay and the remaining six carry its new values.
            return base.ExecuteFunction<Nullable<int>>("prebay_spParkZoneRowBayUpdate", parkZoneRowBayIDParameter, parkZoneRowIDParameter, bayParameter, orderParameter, activeParameter, blockedParameter, lotGroupNameParameter);
        }

        /// <summary>
        /// Deletes a row by id and returns the procedure's single int column. A null id is still
        /// sent as a typed database null rather than rejected here.
        /// </summary>
        public ObjectResult<Nullable<int>> prebay_spParkZoneRowDelete(Nullable<int> parkZoneRowID)
        {

            ObjectParameter parkZoneRowIDParameter;

            if (parkZoneRowID.HasValue)
            {
                parkZoneRowIDParameter = new ObjectParameter("ParkZoneRowID", parkZoneRowID);
            }
            else
            {
                parkZoneRowIDParameter = new ObjectParameter("ParkZoneRowID", typeof(int));
            }


            return base.ExecuteFunction<Nullable<int>>("prebay_spParkZoneRowDelete", parkZoneRowIDParameter);
        }

        /// <summary>
        /// Fetches one row by id as prebay_spParkZoneRowFetch_Result. It sends the same
        /// "ParkZoneRowID" parameter that the row insert, update and delete methods use.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.prebay_spParkZoneRowFetch_Result> prebay_spParkZoneRowFetch(Nullable<int> parkZoneRowID)
        {

            ObjectParameter parkZoneRowIDParameter;

            if (parkZoneRowID.HasValue)
            {
                parkZoneRowIDParameter = new ObjectParameter("ParkZoneRowID", parkZoneRowID);
            }
            else
            {
                parkZoneRowIDParameter = new ObjectParameter("ParkZoneRowID", typeof(int));
            }


            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.prebay_spParkZoneRowFetch_Result>("prebay_spParkZoneRowFetch", parkZoneRowIDParameter);
        }

        /// <summary>
        /// Inserts a row with eight arguments: zone, row type, load, row label, order, and three
        /// flags. Like the bay insert, it returns a nullable decimal.
        /// </summary>
        public ObjectResult<Nullable<decimal>> prebay_spParkZoneRowInsert(Nullable<int> parkZoneID, Nullable<int> parkZoneRowTypeID, Nullable<int> loadID, string row, Nullable<int> order, Nullable<bool> active, Nullable<bool> allowRuleFloat, Nullable<bool> allowMixedRuleFloat)
        {

            ObjectParameter parkZoneIDParameter;

            if (parkZoneID.HasValue)
            {
                parkZoneIDParameter = new ObjectParameter("ParkZoneID", parkZoneID);
            }
            else
            {
                parkZoneIDParameter = new ObjectParameter("ParkZoneID", typeof(int));
            }


            ObjectParameter parkZoneRowTypeIDParameter;

            if (parkZoneRowTypeID.HasValue)
            {
                parkZoneRowTypeIDParameter = new ObjectParameter("ParkZoneRowTypeID", parkZoneRowTypeID);
            }
            else
            {
                parkZoneRowTypeIDParameter = new ObjectParameter("ParkZoneRowTypeID", typeof(int));
            }


            ObjectParameter loadIDParameter;

            if (loadID.HasValue)
            {
                loadIDParameter = new ObjectParameter("LoadID", loadID);
            }
            else
            {
                loadIDParameter = new ObjectParameter("LoadID", typeof(int));
            }


            ObjectParameter rowParameter;

            if (row != null)
            {
                rowParameter = new ObjectParameter("Row", row);
            }
            else
            {
                rowParameter = new ObjectParameter("Row", typeof(string));
            }


            ObjectParameter orderParameter;

            if (order.HasValue)
            {
                orderParameter = new ObjectParameter("Order", order);
            }
            else
            {
                orderParameter = new ObjectParameter("Order", typeof(int));
            }


            ObjectParameter activeParameter;

            if (active.HasValue)
            {
                activeParameter = new ObjectParameter("Active", active);
            }
            else
            {
                activeParameter = new ObjectParameter("Active", typeof(bool));
            }


            ObjectParameter allowRuleFloatParameter;

            if (allowRuleFloat.HasValue)
            {
                allowRuleFloatParameter = new ObjectParameter("AllowRuleFloat", allowRuleFloat);
            }
            else
            {
                allowRuleFloatParameter = new ObjectParameter("AllowRuleFloat", typeof(bool));
            }


            ObjectParameter allowMixedRuleFloatParameter;

            if (allowMixedRuleFloat.HasValue)
            {
                allowMixedRuleFloatParameter = new ObjectParameter("AllowMixedRuleFloat", allowMixedRuleFloat);
            }
            else
            {
                allowMixedRuleFloatParameter = new ObjectParameter("AllowMixedRuleFloat", typeof(bool));
            }


            // Parameter order here matches the argument order; AllowRuleFloat and
            // AllowMixedRuleFloat are separate bool parameters, each sent as a typed null when
            // unset.
            return base.ExecuteFunction<Nullable<decimal>>("prebay_spParkZoneRowInsert", parkZoneIDParameter, parkZoneRowTypeIDParameter, loadIDParameter, rowParameter, orderParameter, activeParameter, allowRuleFloatParameter, allowMixedRuleFloatParameter);
        }

        /// <summary>
        /// Update counterpart of prebay_spParkZoneRowInsert. It takes the same eight values
        /// preceded by the row id, nine parameters in all, and returns a nullable int instead of a
        /// decimal.
        /// </summary>
        public ObjectResult<Nullable<int>> prebay_spParkZoneRowUpdate(Nullable<int> parkZoneRowID, Nullable<int> parkZoneID, Nullable<int> parkZoneRowTypeID, Nullable<int> loadID, string row, Nullable<int> order, Nullable<bool> active, Nullable<bool> allowRuleFloat, Nullable<bool> allowMixedRuleFloat)
        {

            ObjectParameter parkZoneRowIDParameter;

            if (parkZoneRowID.HasValue)
            {
                parkZoneRowIDParameter = new ObjectParameter("ParkZoneRowID", parkZoneRowID);
            }
            else
            {
                parkZoneRowIDParameter = new ObjectParameter("ParkZoneRowID", typeof(int));
            }


            ObjectParameter parkZoneIDParameter;

            if (parkZoneID.HasValue)
            {
                parkZoneIDParameter = new ObjectParameter("ParkZoneID", parkZoneID);
            }
            else
            {
                parkZoneIDParameter = new ObjectParameter("ParkZoneID", typeof(int));
            }


            ObjectParameter parkZoneRowTypeIDParameter;

            if (parkZoneRowTypeID.HasValue)
            {
                parkZoneRowTypeIDParameter = new ObjectParameter("ParkZoneRowTypeID", parkZoneRowTypeID);
            }
            else
            {
                parkZoneRowTypeIDParameter = new ObjectParameter("ParkZoneRowTypeID", typeof(int));
            }


            ObjectParameter loadIDParameter;

            if (loadID.HasValue)
            {
                loadIDParameter = new ObjectParameter("LoadID", loadID);
            }
            else
            {
                loadIDParameter = new ObjectParameter("LoadID", typeof(int));
            }


            ObjectParameter rowParameter;

            if (row != null)
            {
                rowParameter = new ObjectParameter("Row", row);
            }
            else
            {
                rowParameter = new ObjectParameter("Row", typeof(string));
            }


            ObjectParameter orderParameter;

            if (order.HasValue)
            {
                orderParameter = new ObjectParameter("Order", order);
            }
            else
            {
                orderParameter = new ObjectParameter("Order", typeof(int));
            }


            ObjectParameter activeParameter;

            if (active.HasValue)
            {
                activeParameter = new ObjectParameter("Active", active);
            }
            else
            {
                activeParameter = new ObjectParameter("Active", typeof(bool));
            }


            ObjectParameter allowRuleFloatParameter;

            if (allowRuleFloat.HasValue)
            {
                allowRuleFloatParameter = new ObjectParameter("AllowRuleFloat", allowRuleFloat);
            }
            else
            {
                allowRuleFloatParameter = new ObjectParameter("AllowRuleFloat", typeof(bool));
            }


            ObjectParameter allowMixedRuleFloatParameter;

            if (allowMixedRuleFloat.HasValue)
            {
                allowMixedRuleFloatParameter = new ObjectParameter("AllowMixedRuleFloat", allowMixedRuleFloat);
            }
            else
            {
                allowMixedRuleFloatParameter = new ObjectParameter("AllowMixedRuleFloat", typeof(bool));
            }


            // The row id is the first of the nine parameters, followed by the insert's eight in
            // the same order.
            return base.ExecuteFunction<Nullable<int>>("prebay_spParkZoneRowUpdate", parkZoneRowIDParameter, parkZoneIDParameter, parkZoneRowTypeIDParameter, loadIDParameter, rowParameter, orderParameter, activeParameter, allowRuleFloatParameter, allowMixedRuleFloatParameter);
        }

        /// <summary>
        /// Deletes one rule group by id and returns a single nullable int column. Its parameter
        /// name matches prebay_spPreBayRuleGroupFetchByID.
        /// </summary>
        public ObjectResult<Nullable<int>> prebay_spPreBayRuleGroupDelete(Nullable<int> preBayRuleGroupID)
        {

            ObjectParameter preBayRuleGroupIDParameter;

            if (preBayRuleGroupID.HasValue)
            {
                preBayRuleGroupIDParameter = new ObjectParameter("PreBayRuleGroupID", preBayRuleGroupID);
            }
            else
            {
                preBayRuleGroupIDParameter = new ObjectParameter("PreBayRuleGroupID", typeof(int));
            }


            return base.ExecuteFunction<Nullable<int>>("prebay_spPreBayRuleGroupDelete", preBayRuleGroupIDParameter);
        }

        /// <summary>
        /// Removes rows from a rule. The list parameter is spelled "rowIDList" and the user
        /// parameter "UserID" here, while the add methods use "RowIDList" and "userID"; each must
        /// match its own import.
        /// </summary>
        public ObjectResult<Nullable<int>> prebay_spPrebayRuleRemoveRows(Nullable<int> ruleID, string rowIDList, Nullable<int> userID)
        {

            ObjectParameter ruleIDParameter;

            if (ruleID.HasValue)
            {
                ruleIDParameter = new ObjectParameter("RuleID", ruleID);
            }
            else
            {
                ruleIDParameter = new ObjectParameter("RuleID", typeof(int));
            }


            ObjectParameter rowIDListParameter;

            if (rowIDList != null)
            {
                // The row-id list is passed as a single string, unchanged, and a null list becomes
                // a typed string null.
                rowIDListParameter = new ObjectParameter("rowIDList", rowIDList);
            }
            else
            {
                rowIDListParameter = new ObjectParameter("rowIDList", typeof(string));
            }


            ObjectParameter userIDParameter;

            if (userID.HasValue)
            {
                // Unlike prebay_spPrebayRuleUpdateRowPriority, which sends "userID", this method
                // sends the user id as "UserID".
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }


            return base.ExecuteFunction<Nullable<int>>("prebay_spPrebayRuleRemoveRows", ruleIDParameter, rowIDListParameter, userIDParameter);
        }

        /// <summary>
        /// Sets one row's priority within a rule, taking the rule id, row id, priority and user id
        /// as separate ints. Any ordering effect of the new value is applied by the procedure, not
        /// here.
        /// </summary>
        public ObjectResult<Nullable<int>> prebay_spPrebayRuleUpdateRowPriority(Nullable<int> ruleID, Nullable<int> rowID, Nullable<int> priority, Nullable<int> userID)
        {

            ObjectParameter ruleIDParameter;

            if (ruleID.HasValue)
            {
                ruleIDParameter = new ObjectParameter("RuleID", ruleID);
            }
            else
            {
                ruleIDParameter = new ObjectParameter("RuleID", typeof(int));
            }


            ObjectParameter rowIDParameter;

            if (rowID.HasValue)
            {
                rowIDParameter = new ObjectParameter("RowID", rowID);
            }
            else
            {
                rowIDParameter = new ObjectParameter("RowID", typeof(int));
            }


            ObjectParameter priorityParameter;

            if (priority.HasValue)
            {
                priorityParameter = new ObjectParameter("Priority", priority);
            }
            else
            {
                priorityParameter = new ObjectParameter("Priority", typeof(int));
            }


            ObjectParameter userIDParameter;

            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("userID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("userID", typeof(int));
            }


            // All four values are ints, each sent as a typed int null when missing, in the order
            // rule, row, priority, user.
            return base.ExecuteFunction<Nullable<int>>("prebay_spPrebayRuleUpdateRowPriority", ruleIDParameter, rowIDParameter, priorityParameter, userIDParameter);
        }

        /// <summary>
        /// Group counterpart of prebay_spPrebayRuleRemoveRows. Here the list parameter is
        /// "RowIDList" with a capital R, while the user parameter stays "UserID".
        /// </summary>
        public ObjectResult<Nullable<int>> prebay_spPrebayRuleGroupRemoveRows(Nullable<int> groupID, string rowIDList, Nullable<int> userID)
        {

            ObjectParameter groupIDParameter;

            if (groupID.HasValue)
            {
                groupIDParameter = new ObjectParameter("GroupID", groupID);
            }
            else
            {
                groupIDParameter = new ObjectParameter("GroupID", typeof(int));
            }


            ObjectParameter rowIDListParameter;

            if (rowIDList != null)
            {
                rowIDListParameter = new ObjectParameter("RowIDList", rowIDList);
            }
            else
            {
                rowIDListParameter = new ObjectParameter("RowIDList", typeof(string));
            }


            ObjectParameter userIDParameter;

            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }


            return base.ExecuteFunction<Nullable<int>>("prebay_spPrebayRuleGroupRemoveRows", groupIDParameter, rowIDListParameter, userIDParameter);
        }

        /// <summary>
        /// Deletes one rule by id. Unlike the other rule methods, which send "RuleID", this one
        /// sends the parameter as lower-camel "ruleID".
        /// </summary>
        public ObjectResult<Nullable<int>> prebay_spPrebayRuleDelete(Nullable<int> ruleID)
        {

            ObjectParameter ruleIDParameter;

            if (ruleID.HasValue)
            {
                // The lower-case name "ruleID" is kept exactly as written because the parameter
                // name must match this import's parameter.
                ruleIDParameter = new ObjectParameter("ruleID", ruleID);
            }
            else
            {
                ruleIDParameter = new ObjectParameter("ruleID", typeof(int));
            }


            return base.ExecuteFunction<Nullable<int>>("prebay_spPrebayRuleDelete", ruleIDParameter);
        }

        /// <summary>
        /// Returns the bays of one row. It sends the same "ParkZoneRowID" parameter as the row
        /// methods above but maps the rows to a bay result type.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.prebay_spParkZoneRowBayFetchByParkZoneRowID_Result> prebay_spParkZoneRowBayFetchByParkZoneRowID(Nullable<int> parkZoneRowID)
        {

            ObjectParameter parkZoneRowIDParameter;

            if (parkZoneRowID.HasValue)
            {
                parkZoneRowIDParameter = new ObjectParameter("ParkZoneRowID", parkZoneRowID);
            }
            else
            {
                parkZoneRowIDParameter = new ObjectParameter("ParkZoneRowID", typeof(int));
            }


            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.prebay_spParkZoneRowBayFetchByParkZoneRowID_Result>("prebay_spParkZoneRowBayFetchByParkZoneRowID", parkZoneRowIDParameter);
        }

        /// <summary>
        /// Returns the rows of one park zone as prebay_spParkZoneRowFetchByParkZoneID_Result. The
        /// zone id goes out as "ParkZoneID".
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.prebay_spParkZoneRowFetchByParkZoneID_Result> prebay_spParkZoneRowFetchByParkZoneID(Nullable<int> parkZoneID)
        {

            ObjectParameter parkZoneIDParameter;

            if (parkZoneID.HasValue)
            {
                parkZoneIDParameter = new ObjectParameter("ParkZoneID", parkZoneID);
            }
            else
            {
                parkZoneIDParameter = new ObjectParameter("ParkZoneID", typeof(int));
            }


            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.prebay_spParkZoneRowFetchByParkZoneID_Result>("prebay_spParkZoneRowFetchByParkZoneID", parkZoneIDParameter);
        }

        /// <summary>
        /// Sets the blocked flag for many bays in one call. The bays are given as one string, sent
        /// as "bayList", and a single Blocked value applies to all of them; the procedure's int
        /// column is returned.
        /// </summary>
        public ObjectResult<Nullable<int>> prebay_spParkZoneRowBayBulkUpdateBlockBays(string bayList, Nullable<bool> blocked)
        {

            ObjectParameter bayListParameter;

            if (bayList != null)
            {
                bayListParameter = new ObjectParameter("bayList", bayList);
            }
            else
            {
                bayListParameter = new ObjectParameter("bayList", typeof(string));
            }


            ObjectParameter blockedParameter;

            if (blocked.HasValue)
            {
                blockedParameter = new ObjectParameter("Blocked", blocked);
            }
            else
            {
                blockedParameter = new ObjectParameter("Blocked", typeof(bool));
            }


            return base.ExecuteFunction<Nullable<int>>("prebay_spParkZoneRowBayBulkUpdateBlockBays", bayListParameter, blockedParameter);
        }

        /// <summary>
        /// Same shape as the bulk block method, but it sends the Active flag. A null flag is sent
        /// as a typed bool null, not as false.
        /// </summary>
        public ObjectResult<Nullable<int>> prebay_spParkZoneRowBayBulkUpdateActiveBays(string bayList, Nullable<bool> active)
        {

            ObjectParameter bayListParameter;

            if (bayList != null)
            {
                bayListParameter = new ObjectParameter("bayList", bayList);
            }
            else
            {
                bayListParameter = new ObjectParameter("bayList", typeof(string));
            }


            ObjectParameter activeParameter;

            if (active.HasValue)
            {
                activeParameter = new ObjectParameter("Active", active);
            }
            else
            {
                activeParameter = new ObjectParameter("Active", typeof(bool));
            }


            return base.ExecuteFunction<Nullable<int>>("prebay_spParkZoneRowBayBulkUpdateActiveBays", bayListParameter, activeParameter);
        }

        /// <summary>
        /// Passes a list of bay ids as one string under "ParkZoneRowBayIDList". What gets reset for
        /// those bays is decided by the procedure; this method returns its single int column.
        /// </summary>
        public ObjectResult<Nullable<int>> prebay_spParkZoneRowBayBulkUpdateStatusAndVehicleLocationIDToEmpty(string parkZoneRowBayIDList)
        {

            ObjectParameter parkZoneRowBayIDListParameter;

            if (parkZoneRowBayIDList != null)
            {
                parkZoneRowBayIDListParameter = new ObjectParameter("ParkZoneRowBayIDList", parkZoneRowBayIDList);
            }
            else
            {
                parkZoneRowBayIDListParameter = new ObjectParameter("ParkZoneRowBayIDList", typeof(string));
            }


            return base.ExecuteFunction<Nullable<int>>("prebay_spParkZoneRowBayBulkUpdateStatusAndVehicleLocationIDToEmpty", parkZoneRowBayIDListParameter);
        }

        /// <summary>
        /// Bulk delete takes the same single-string id list as the method above, with the same null
        /// handling, and returns the procedure's nullable int.
        /// </summary>
        public ObjectResult<Nullable<int>> prebay_spParkZoneRowBayBulkDelete(string parkZoneRowBayIDList)
        {

            ObjectParameter parkZoneRowBayIDListParameter;

            if (parkZoneRowBayIDList != null)
            {
                parkZoneRowBayIDListParameter = new ObjectParameter("ParkZoneRowBayIDList", parkZoneRowBayIDList);
            }
            else
            {
                parkZoneRowBayIDListParameter = new ObjectParameter("ParkZoneRowBayIDList", typeof(string));
            }


            return base.ExecuteFunction<Nullable<int>>("prebay_spParkZoneRowBayBulkDelete", parkZoneRowBayIDListParameter);
        }

        /// <summary>
        /// Returns change-log rows for one row id as
        /// prebay_spParkZoneRowBayRuleChangeLogFetchByRowID_Result.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.prebay_spParkZoneRowBayRuleChangeLogFetchByRowID_Result> prebay_spParkZoneRowBayRuleChangeLogFetchByRowID(Nullable<int> parkZoneRowID)
        {

            ObjectParameter parkZoneRowIDParameter;

            if (parkZoneRowID.HasValue)
            {
                parkZoneRowIDParameter = new ObjectParameter("ParkZoneRowID", parkZoneRowID);
            }
            else
            {
                parkZoneRowIDParameter = new ObjectParameter("ParkZoneRowID", typeof(int));
            }


            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.prebay_spParkZoneRowBayRuleChangeLogFetchByRowID_Result>("prebay_spParkZoneRowBayRuleChangeLogFetchByRowID", parkZoneRowIDParameter);
        }

        /// <summary>
        /// Returns bay rows for a location id. The "LocationID" parameter is shared with the rule,
        /// row, config-option, row-prefix and metrics queries in this class.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.prebay_spParkZoneRowBayFetchByLocationID_Result> prebay_spParkZoneRowBayFetchByLocationID(Nullable<int> locationID)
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


            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.prebay_spParkZoneRowBayFetchByLocationID_Result>("prebay_spParkZoneRowBayFetchByLocationID", locationIDParameter);
        }

        /// <summary>
        /// Returns bay rows for one park zone id, sent under "ParkZoneID", the same name the row
        /// queries use.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.prebay_spParkZoneRowBayFetchByParkZoneID_Result> prebay_spParkZoneRowBayFetchByParkZoneID(Nullable<int> parkZoneID)
        {

            ObjectParameter parkZoneIDParameter;

            if (parkZoneID.HasValue)
            {
                parkZoneIDParameter = new ObjectParameter("ParkZoneID", parkZoneID);
            }
            else
            {
                parkZoneIDParameter = new ObjectParameter("ParkZoneID", typeof(int));
            }


            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.prebay_spParkZoneRowBayFetchByParkZoneID_Result>("prebay_spParkZoneRowBayFetchByParkZoneID", parkZoneIDParameter);
        }

        /// <summary>
        /// Looks bays up by a string key. A null key is sent as a typed string null, while an empty
        /// string is sent as a value.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.prebay_spParkZoneRowBayFetchByVIN_Result> prebay_spParkZoneRowBayFetchByVIN(string vIN)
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


            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.prebay_spParkZoneRowBayFetchByVIN_Result>("prebay_spParkZoneRowBayFetchByVIN", vINParameter);
        }

        /// <summary>
        /// Returns visualizer config-option rows for one location as
        /// prebay_spVisualizerConfigOptionFetchByLocationID_Result.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.prebay_spVisualizerConfigOptionFetchByLocationID_Result> prebay_spVisualizerConfigOptionFetchByLocationID(Nullable<int> locationID)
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


            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.prebay_spVisualizerConfigOptionFetchByLocationID_Result>("prebay_spVisualizerConfigOptionFetchByLocationID", locationIDParameter);
        }

        /// <summary>
        /// Same config-option lookup keyed by user id instead of location, with its own result
        /// type.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.prebay_spVisualizerConfigOptionFetchByUserID_Result> prebay_spVisualizerConfigOptionFetchByUserID(Nullable<int> userID)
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


            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.prebay_spVisualizerConfigOptionFetchByUserID_Result>("prebay_spVisualizerConfigOptionFetchByUserID", userIDParameter);
        }

        /// <summary>
        /// Inserts a config option with seven arguments. Code, Value and RowPrefix are strings; the
        /// user, location, customer and zone ids are ints. Any of them may be null and each is sent
        /// as a typed null. The result is a nullable decimal, as with the other inserts.
        /// </summary>
        public ObjectResult<Nullable<decimal>> prebay_spVisualizerConfigOptionInsert(string visualizerConfigOptionCode, string value, Nullable<int> userID, Nullable<int> locationID, Nullable<int> customerID, string rowPrefix, Nullable<int> parkZoneID)
        {

            ObjectParameter visualizerConfigOptionCodeParameter;

            if (visualizerConfigOptionCode != null)
            {
                visualizerConfigOptionCodeParameter = new ObjectParameter("VisualizerConfigOptionCode", visualizerConfigOptionCode);
            }
            else
            {
                visualizerConfigOptionCodeParameter = new ObjectParameter("VisualizerConfigOptionCode", typeof(string));
            }


            ObjectParameter valueParameter;

            if (value != null)
            {
                valueParameter = new ObjectParameter("Value", value);
            }
            else
            {
                valueParameter = new ObjectParameter("Value", typeof(string));
            }


            ObjectParameter userIDParameter;

            if (userID.HasValue)
            {
                userIDParameter = new ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new ObjectParameter("UserID", typeof(int));
            }


            ObjectParameter locationIDParameter;

            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(int));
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


            ObjectParameter rowPrefixParameter;

            if (rowPrefix != null)
            {
                rowPrefixParameter = new ObjectParameter("RowPrefix", rowPrefix);
            }
            else
            {
                rowPrefixParameter = new ObjectParameter("RowPrefix", typeof(string));
            }


            ObjectParameter parkZoneIDParameter;

            if (parkZoneID.HasValue)
            {
                parkZoneIDParameter = new ObjectParameter("ParkZoneID", parkZoneID);
            }
            else
            {
                parkZoneIDParameter = new ObjectParameter("ParkZoneID", typeof(int));
            }


            // The seven parameters go to the procedure in the order code, value, user, location,
            // customer, row prefix, zone.
            return base.ExecuteFunction<Nullable<decimal>>("prebay_spVisualizerConfigOptionInsert", visualizerConfigOptionCodeParameter, valueParameter, userIDParameter, locationIDParameter, customerIDParameter, rowPrefixParameter, parkZoneIDParameter);
        }

        /// <summary>
        /// Returns the row-prefix rows for one location as
        /// prebay_spVisualizerLocationRowPrefixFetchByLocationID_Result.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.prebay_spVisualizerLocationRowPrefixFetchByLocationID_Result> prebay_spVisualizerLocationRowPrefixFetchByLocationID(Nullable<int> locationID)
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


            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.prebay_spVisualizerLocationRowPrefixFetchByLocationID_Result>("prebay_spVisualizerLocationRowPrefixFetchByLocationID", locationIDParameter);
        }

        /// <summary>
        /// Returns rows for a whole location, in contrast to prebay_spParkZoneRowFetchByParkZoneID,
        /// which is limited to one zone.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.prebay_spParkZoneRowFetchByLocationID_Result> prebay_spParkZoneRowFetchByLocationID(Nullable<int> locationID)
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


            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.prebay_spParkZoneRowFetchByLocationID_Result>("prebay_spParkZoneRowFetchByLocationID", locationIDParameter);
        }

        /// <summary>
        /// Returns summary metric rows for a location. The ByRowPrefix flag is passed through, and
        /// any grouping it selects happens in the procedure.
        /// </summary>
        public ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.prebay_spYardVisualizerMetricsSummary_Result> prebay_spYardVisualizerMetricsSummary(Nullable<int> locationID, Nullable<bool> byRowPrefix)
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


            ObjectParameter byRowPrefixParameter;

            if (byRowPrefix.HasValue)
            {
                byRowPrefixParameter = new ObjectParameter("ByRowPrefix", byRowPrefix);
            }
            else
            {
                byRowPrefixParameter = new ObjectParameter("ByRowPrefix", typeof(bool));
            }


            // Two parameters in argument order: location, then the flag. A null flag is sent as a
            // typed bool null, not as false.
            return base.ExecuteFunction<Melsabex.RALDERIA.EltaVik.Entity.prebay_spYardVisualizerMetricsSummary_Result>("prebay_spYardVisualizerMetricsSummary", locationIDParameter, byRowPrefixParameter);
        }

        #endregion

    }

    #endregion

}

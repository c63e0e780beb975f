/*
 * Wraps database stored procedures as typed methods on the partial entity context, so callers get
 * rows without writing SQL or building commands. Every method follows one pattern. Each argument
 * becomes a named ObjectParameter. That parameter carries the value when one is present, or only
 * its CLR type when the argument is null, so the procedure receives NULL. The parameters are then
 * passed, with a function-import name, to the base class's ExecuteFunction. Results come back as
 * an ObjectResult of a generated result type or of a nullable scalar. The methods share no state
 * beyond the context and its connection, and none needs another to be called first.
 */
using Melsabex.RALDERIA.EltaVik.Entity;
using System;
using System.Data.Objects;
using System.Data.SqlClient;

namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    #region Internal Contexts

    public partial class RALDERIA_dbo_Entities : BaseContext
    {
		#region Stored Procedures in Database

		#region spDriveAwayCorrectionReasonFetchAll

		/// <summary>
		/// Reads the drive-away correction reasons through the function import of the same name.
		/// The only input is a three-state flag: true, false and null each reach the procedure as a
		/// different value, with null becoming NULL. The parameter string here is the lower-case
		/// showInactive, unlike the capitalised ShowInactive in the location wrappers below. The C#
		/// argument name can be renamed freely, but this string is what ties the value to the
		/// procedure's parameter.
		/// </summary>
		public global::System.Data.Objects.ObjectResult<spDriveAwayCorrectionReasonFetchAll_Result> spDriveAwayCorrectionReasonFetchAll(Nullable<global::System.Boolean> showInactive)
		{
			global::System.Data.Objects.ObjectParameter showInactiveParameter;
			// HasValue separates a supplied flag from an absent one. False is a supplied value and
			// is sent as false, not as NULL.
			if (showInactive.HasValue)
			{
				showInactiveParameter = new global::System.Data.Objects.ObjectParameter("showInactive", showInactive);
			}
			else
			{
				// Built from the type alone, the parameter has a null Value, which goes to the
				// procedure as database NULL. The type is needed because a null carries no type of
				// its own that the framework could map to a store type.
				showInactiveParameter = new global::System.Data.Objects.ObjectParameter("showInactive", typeof(global::System.Boolean));
			}

			// The first argument names the function import and has to match the model exactly. The
			// returned ObjectResult streams rows and can be enumerated only once. A caller that
			// needs the reasons twice should copy them first, for example with ToList.
			return base.ExecuteFunction<spDriveAwayCorrectionReasonFetchAll_Result>("spDriveAwayCorrectionReasonFetchAll", showInactiveParameter);
		}

		#endregion

        #region spPrebayMonitor_BaysReserved

        /// <summary>
        /// This and the next seven wrappers each take a single nullable location ID, sent as
        /// LocationID. They differ only in the function import they name and the result type they
        /// read. This one yields spPrebayMonitor_BaysReserved_Result rows.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<spPrebayMonitor_BaysReserved_Result> spPrebayMonitor_BaysReserved(Nullable<global::System.Int32> locationID)
        {
            global::System.Data.Objects.ObjectParameter locationIDParameter;
            // A location ID of 0 has a value and is sent as 0. Only a null argument reaches the
            // procedure as NULL, and what the procedure does with NULL is decided in the database.
            if (locationID.HasValue)
            {
                locationIDParameter = new global::System.Data.Objects.ObjectParameter("LocationID", locationID);
            }
            else
            {
                // The Int32 type lets the framework build an integer store parameter even though
                // no value is attached.
                locationIDParameter = new global::System.Data.Objects.ObjectParameter("LocationID", typeof(global::System.Int32));
            }

            // Nothing is filtered or cached on this side. Every call runs the procedure again and
            // returns whatever rows it produces for that location.
            return base.ExecuteFunction<spPrebayMonitor_BaysReserved_Result>("spPrebayMonitor_BaysReserved", locationIDParameter);
        }

        #endregion

        #region spPrebayMonitor_DuplicateBayPriorities

        /// <summary>
        /// Returns the duplicate-bay-priority rows the procedure reports for one location. The C#
        /// argument is locationID, but the database sees it under the name LocationID.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<spPrebayMonitor_DuplicateBayPriorities_Result> spPrebayMonitor_DuplicateBayPriorities(Nullable<global::System.Int32> locationID)
        {
            global::System.Data.Objects.ObjectParameter locationIDParameter;
            // Same value-or-typed-null choice as above, so null and 0 stay distinguishable for the
            // procedure.
            if (locationID.HasValue)
            {
                locationIDParameter = new global::System.Data.Objects.ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new global::System.Data.Objects.ObjectParameter("LocationID", typeof(global::System.Int32));
            }

            // An empty answer comes back as an ObjectResult with no rows, not as null, so callers
            // can enumerate it without a null check.
            return base.ExecuteFunction<spPrebayMonitor_DuplicateBayPriorities_Result>("spPrebayMonitor_DuplicateBayPriorities", locationIDParameter);
        }

        #endregion

        #region spPrebayMonitor_FullLoadLines

        /// <summary>
        /// Fetches the full-load-line rows for one location. For example,
        /// spPrebayMonitor_FullLoadLines(12) sends LocationID = 12, while
        /// spPrebayMonitor_FullLoadLines(null) takes the typed branch and sends LocationID = NULL.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<spPrebayMonitor_FullLoadLines_Result> spPrebayMonitor_FullLoadLines(Nullable<global::System.Int32> locationID)
        {
            global::System.Data.Objects.ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new global::System.Data.Objects.ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new global::System.Data.Objects.ObjectParameter("LocationID", typeof(global::System.Int32));
            }

            // The generic argument fixes how each column of the procedure's result is
            // materialised. If the procedure's columns change, the generated result type has to
            // change with them, or reading the rows can fail.
            return base.ExecuteFunction<spPrebayMonitor_FullLoadLines_Result>("spPrebayMonitor_FullLoadLines", locationIDParameter);
        }

        #endregion

        #region spPrebayMonitor_RulesLowOnBays

        /// <summary>
        /// Returns spPrebayMonitor_RulesLowOnBays_Result rows for a location. Any selection logic
        /// lives in the procedure, since this method only passes the ID through.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<spPrebayMonitor_RulesLowOnBays_Result> spPrebayMonitor_RulesLowOnBays(Nullable<global::System.Int32> locationID)
        {
            global::System.Data.Objects.ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new global::System.Data.Objects.ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new global::System.Data.Objects.ObjectParameter("LocationID", typeof(global::System.Int32));
            }

            // The function-import name and the result type must name the same import. Pairing this
            // string with a different result type would materialise the wrong shape.
            return base.ExecuteFunction<spPrebayMonitor_RulesLowOnBays_Result>("spPrebayMonitor_RulesLowOnBays", locationIDParameter);
        }

        #endregion

        #region spPrebayMonitor_Summary

        /// <summary>
        /// Returns the summary rows for a location's prebay monitor. Like its siblings, it adds no
        /// paging or ordering, so row order is whatever the procedure produces.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<spPrebayMonitor_Summary_Result> spPrebayMonitor_Summary(Nullable<global::System.Int32> locationID)
        {
            global::System.Data.Objects.ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new global::System.Data.Objects.ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new global::System.Data.Objects.ObjectParameter("LocationID", typeof(global::System.Int32));
            }

            // Each call creates its own parameter objects, so concurrent calls on different
            // contexts share nothing built here.
            return base.ExecuteFunction<spPrebayMonitor_Summary_Result>("spPrebayMonitor_Summary", locationIDParameter);
        }

        #endregion

        #region spPrebayMonitor_UnitsNotTrackedByPrebay

        /// <summary>
        /// Lists the units the procedure reports as not tracked for a location. The detail variant
        /// further down takes a different key, not this location ID.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<spPrebayMonitor_UnitsNotTrackedByPrebay_Result> spPrebayMonitor_UnitsNotTrackedByPrebay(Nullable<global::System.Int32> locationID)
        {
            global::System.Data.Objects.ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new global::System.Data.Objects.ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new global::System.Data.Objects.ObjectParameter("LocationID", typeof(global::System.Int32));
            }

            // Returns the summary-level rows. Per-unit detail comes from
            // spPrebayMonitor_UnitsNotTrackedByPrebay_Detail, which is a separate call.
            return base.ExecuteFunction<spPrebayMonitor_UnitsNotTrackedByPrebay_Result>("spPrebayMonitor_UnitsNotTrackedByPrebay", locationIDParameter);
        }

        #endregion

        #region spPrebayMonitor_ChartPrebaysByHour

        /// <summary>
        /// Supplies the rows for the prebays-by-hour chart of a location. Any grouping by hour
        /// happens in the procedure, since this method only forwards the ID.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<spPrebayMonitor_ChartPrebaysByHour_Result> spPrebayMonitor_ChartPrebaysByHour(Nullable<global::System.Int32> locationID)
        {
            global::System.Data.Objects.ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new global::System.Data.Objects.ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new global::System.Data.Objects.ObjectParameter("LocationID", typeof(global::System.Int32));
            }

            // The rows are handed back unchanged. Shaping them into chart series is left to the
            // caller.
            return base.ExecuteFunction<spPrebayMonitor_ChartPrebaysByHour_Result>("spPrebayMonitor_ChartPrebaysByHour", locationIDParameter);
        }

        #endregion

        #region spPrebayMonitor_LoadSelectAwaitingDepartureByOriginLocationID

        /// <summary>
        /// Last of the single-location wrappers. The function import's name speaks of an origin
        /// location, but the parameter it receives is still named LocationID, so the value passed
        /// here is sent under that name.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<spPrebayMonitor_LoadSelectAwaitingDepartureByOriginLocationID_Result> spPrebayMonitor_LoadSelectAwaitingDepartureByOriginLocationID(Nullable<global::System.Int32> locationID)
        {
            global::System.Data.Objects.ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new global::System.Data.Objects.ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new global::System.Data.Objects.ObjectParameter("LocationID", typeof(global::System.Int32));
            }

            // The result type is specific to this import and is not shared with the other prebay
            // monitor methods.
            return base.ExecuteFunction<spPrebayMonitor_LoadSelectAwaitingDepartureByOriginLocationID_Result>("spPrebayMonitor_LoadSelectAwaitingDepartureByOriginLocationID", locationIDParameter);
        }

        #endregion

        #region spPrebayMonitor_UnitsNotTrackedByPrebay_Detail

        /// <summary>
        /// Unlike the wrappers above, this one is keyed by fdVehicleLocationID and sends it under
        /// that exact name, with its lower-case first letters. A plain location ID passed here
        /// would still be received by the procedure as fdVehicleLocationID.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<spPrebayMonitor_UnitsNotTrackedByPrebay_Detail_Result> spPrebayMonitor_UnitsNotTrackedByPrebay_Detail(Nullable<global::System.Int32> fdVehicleLocationID)
        {
            global::System.Data.Objects.ObjectParameter fdVehicleLocationIDParameter;
            if (fdVehicleLocationID.HasValue)
            {
                fdVehicleLocationIDParameter = new global::System.Data.Objects.ObjectParameter("fdVehicleLocationID", fdVehicleLocationID);
            }
            else
            {
                // A null key is sent as an integer-typed NULL, the same as the location-keyed
                // methods do.
                fdVehicleLocationIDParameter = new global::System.Data.Objects.ObjectParameter("fdVehicleLocationID", typeof(global::System.Int32));
            }

            // Returns the detail rows that go with the unit-level summary from
            // spPrebayMonitor_UnitsNotTrackedByPrebay.
            return base.ExecuteFunction<spPrebayMonitor_UnitsNotTrackedByPrebay_Detail_Result>("spPrebayMonitor_UnitsNotTrackedByPrebay_Detail", fdVehicleLocationIDParameter);
        }

        #endregion

        #region spLocationFetchAll

        /// <summary>
        /// Takes no arguments, so ExecuteFunction is called with only the function-import name and
        /// an empty parameter list. Every location row the procedure returns comes back in one
        /// result.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<spLocationFetchAll_Result> spLocationFetchAll()
        {
            return base.ExecuteFunction<spLocationFetchAll_Result>("spLocationFetchAll");
        }

        #endregion

        #region spVehicleSearchBasicByVINManufacturerID

        /// <summary>
        /// Searches vehicles by VIN and manufacturer. Either argument may be null, and each is
        /// turned into NULL on its own, so the procedure can see all four combinations of present
        /// and absent inputs.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<spVehicleSearchBasicByVINManufacturerID_Result> spVehicleSearchBasicByVINManufacturerID(global::System.String vIN, Nullable<global::System.Int32> manufacturerID)
        {
            global::System.Data.Objects.ObjectParameter vINParameter;
            // Reference-type arguments are tested with != null rather than HasValue. Any non-null
            // string is passed through as given, with no trimming or case change here.
            if (vIN != null)
            {
                vINParameter = new global::System.Data.Objects.ObjectParameter("VIN", vIN);
            }
            else
            {
                // The String type gives the framework a character parameter type for the NULL.
                vINParameter = new global::System.Data.Objects.ObjectParameter("VIN", typeof(global::System.String));
            }

            global::System.Data.Objects.ObjectParameter manufacturerIDParameter;
            if (manufacturerID.HasValue)
            {
                manufacturerIDParameter = new global::System.Data.Objects.ObjectParameter("ManufacturerID", manufacturerID);
            }
            else
            {
                manufacturerIDParameter = new global::System.Data.Objects.ObjectParameter("ManufacturerID", typeof(global::System.Int32));
            }

            // The parameters are passed in the same order as the method's arguments: VIN, then
            // ManufacturerID.
            return base.ExecuteFunction<spVehicleSearchBasicByVINManufacturerID_Result>("spVehicleSearchBasicByVINManufacturerID", vINParameter, manufacturerIDParameter);
        }

        #endregion

        #region spLocationSearchbyManufacturer

        /// <summary>
        /// Searches locations by name within a manufacturer, with six inputs that are each mapped
        /// on their own. For example, ("North", 50, true, false, 7, null) sends LocationName North,
        /// RowCount 50, Like true, ShowInactive false, UserID 7 and ManufacturerID NULL.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<spLocationSearchbyManufacturer_Result> spLocationSearchbyManufacturer(global::System.String locationName, Nullable<global::System.Int32> rowCount, Nullable<global::System.Boolean> like, Nullable<global::System.Boolean> showInactive, Nullable<global::System.Int32> userID, Nullable<global::System.Int32> manufacturerID)
        {
            global::System.Data.Objects.ObjectParameter locationNameParameter;
            if (locationName != null)
            {
                locationNameParameter = new global::System.Data.Objects.ObjectParameter("LocationName", locationName);
            }
            else
            {
                locationNameParameter = new global::System.Data.Objects.ObjectParameter("LocationName", typeof(global::System.String));
            }

            global::System.Data.Objects.ObjectParameter rowCountParameter;
            // RowCount is forwarded as given. How the procedure limits rows, or how it treats 0 or
            // NULL, is not decided here.
            if (rowCount.HasValue)
            {
                rowCountParameter = new global::System.Data.Objects.ObjectParameter("RowCount", rowCount);
            }
            else
            {
                rowCountParameter = new global::System.Data.Objects.ObjectParameter("RowCount", typeof(global::System.Int32));
            }

            global::System.Data.Objects.ObjectParameter likeParameter;
            // Like is a nullable flag. How it changes the name match is up to the procedure; this
            // method only tells true, false and NULL apart.
            if (like.HasValue)
            {
                likeParameter = new global::System.Data.Objects.ObjectParameter("Like", like);
            }
            else
            {
                likeParameter = new global::System.Data.Objects.ObjectParameter("Like", typeof(global::System.Boolean));
            }

            global::System.Data.Objects.ObjectParameter showInactiveParameter;
            // Here the name is sent as ShowInactive, capitalised, unlike the drive-away reasons
            // wrapper at the top.
            if (showInactive.HasValue)
            {
                showInactiveParameter = new global::System.Data.Objects.ObjectParameter("ShowInactive", showInactive);
            }
            else
            {
                showInactiveParameter = new global::System.Data.Objects.ObjectParameter("ShowInactive", typeof(global::System.Boolean));
            }

            global::System.Data.Objects.ObjectParameter userIDParameter;
            // UserID is forwarded without any check in C#. Whatever the procedure does with it
            // happens in the database.
            if (userID.HasValue)
            {
                userIDParameter = new global::System.Data.Objects.ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new global::System.Data.Objects.ObjectParameter("UserID", typeof(global::System.Int32));
            }

            global::System.Data.Objects.ObjectParameter manufacturerIDParameter;
            if (manufacturerID.HasValue)
            {
                manufacturerIDParameter = new global::System.Data.Objects.ObjectParameter("ManufacturerID", manufacturerID);
            }
            else
            {
                manufacturerIDParameter = new global::System.Data.Objects.ObjectParameter("ManufacturerID", typeof(global::System.Int32));
            }

            // The six parameters go to ExecuteFunction in the order they were built above.
            return base.ExecuteFunction<spLocationSearchbyManufacturer_Result>("spLocationSearchbyManufacturer", locationNameParameter, rowCountParameter, likeParameter, showInactiveParameter, userIDParameter, manufacturerIDParameter);
        }

        #endregion

        #region spLocationByManufacturerLookupComboItemsByFilter

        /// <summary>
        /// Builds lookup items for locations restricted by manufacturer, windowed by StartIndex and
        /// EndIndex. Both bounds are forwarded untouched, so whether they are inclusive, or zero-
        /// or one-based, is defined by the procedure alone.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<spLocationByManufacturerLookupComboItemsByFilter_Result> spLocationByManufacturerLookupComboItemsByFilter(Nullable<global::System.Int32> userID, Nullable<global::System.Int32> manufacturerID, Nullable<global::System.Boolean> showDealers, global::System.String filter, Nullable<global::System.Int32> startIndex, Nullable<global::System.Int32> endIndex)
        {
            global::System.Data.Objects.ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new global::System.Data.Objects.ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new global::System.Data.Objects.ObjectParameter("UserID", typeof(global::System.Int32));
            }

            global::System.Data.Objects.ObjectParameter manufacturerIDParameter;
            if (manufacturerID.HasValue)
            {
                manufacturerIDParameter = new global::System.Data.Objects.ObjectParameter("ManufacturerID", manufacturerID);
            }
            else
            {
                manufacturerIDParameter = new global::System.Data.Objects.ObjectParameter("ManufacturerID", typeof(global::System.Int32));
            }

            global::System.Data.Objects.ObjectParameter showDealersParameter;
            // ShowDealers is a three-state flag. An absent value reaches the procedure as a
            // Boolean-typed NULL, not as false.
            if (showDealers.HasValue)
            {
                showDealersParameter = new global::System.Data.Objects.ObjectParameter("ShowDealers", showDealers);
            }
            else
            {
                showDealersParameter = new global::System.Data.Objects.ObjectParameter("ShowDealers", typeof(global::System.Boolean));
            }

            global::System.Data.Objects.ObjectParameter filterParameter;
            // The filter text is not escaped or altered here, so any wildcard handling belongs to
            // the procedure.
            if (filter != null)
            {
                filterParameter = new global::System.Data.Objects.ObjectParameter("Filter", filter);
            }
            else
            {
                filterParameter = new global::System.Data.Objects.ObjectParameter("Filter", typeof(global::System.String));
            }

            global::System.Data.Objects.ObjectParameter startIndexParameter;
            // For example, startIndex 0 and endIndex 19 arrive as 0 and 19. startIndex 0 with
            // endIndex null arrives as 0 and NULL, because 0 has a value while null does not.
            if (startIndex.HasValue)
            {
                startIndexParameter = new global::System.Data.Objects.ObjectParameter("StartIndex", startIndex);
            }
            else
            {
                startIndexParameter = new global::System.Data.Objects.ObjectParameter("StartIndex", typeof(global::System.Int32));
            }

            global::System.Data.Objects.ObjectParameter endIndexParameter;
            if (endIndex.HasValue)
            {
                endIndexParameter = new global::System.Data.Objects.ObjectParameter("EndIndex", endIndex);
            }
            else
            {
                endIndexParameter = new global::System.Data.Objects.ObjectParameter("EndIndex", typeof(global::System.Int32));
            }

            // Unlike the expanded lookup further down, this call carries ManufacturerID but no
            // ShowInactive or IgnorePermissions.
            return base.ExecuteFunction<spLocationByManufacturerLookupComboItemsByFilter_Result>("spLocationByManufacturerLookupComboItemsByFilter", userIDParameter, manufacturerIDParameter, showDealersParameter, filterParameter, startIndexParameter, endIndexParameter);
        }

        #endregion

        #region spVehicleWorkOrderItemNonCompletedCount

        /// <summary>
        /// Returns a count as a scalar result. The element type is a nullable int rather than a
        /// generated row type, so each row yields one value. Reading the first element gives the
        /// count. If the procedure returns no rows, FirstOrDefault gives null, just as a NULL count
        /// would.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<Nullable<global::System.Int32>> spVehicleWorkOrderItemNonCompletedCount(global::System.Nullable<global::System.Int32> vehicleID)
        {
            global::System.Data.Objects.ObjectParameter vehicleIDParameter;

            if (vehicleID.HasValue)
            {
                vehicleIDParameter = new global::System.Data.Objects.ObjectParameter("VehicleID", vehicleID);
            }
            else
            {
                vehicleIDParameter = new global::System.Data.Objects.ObjectParameter("VehicleID", typeof(global::System.Int32));
            }


            // The generic argument Nullable<Int32> lets a NULL column value come back as null
            // instead of throwing on conversion.
            return base.ExecuteFunction<Nullable<global::System.Int32>>("spVehicleWorkOrderItemNonCompletedCount", vehicleIDParameter);
        }

        #endregion

        #region spVehicleWorkOrderItemInsert

        /// <summary>
        /// Inserts a vehicle work order item from sixteen arguments. Each one is sent under its own
        /// name with the first letter capitalised, so qCName becomes QCName. The result is a
        /// sequence of nullable decimals, one value per row the procedure returns.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<Nullable<global::System.Decimal>> spVehicleWorkOrderItemInsert(Nullable<global::System.Int32> vehicleID, Nullable<global::System.Int32> locationID, Nullable<global::System.Int32> batchID, Nullable<global::System.Int32> customerOptionID, Nullable<global::System.Int32> customerOptionActionID, Nullable<global::System.Boolean> cancelled, Nullable<global::System.DateTime> beginWorkDate, Nullable<global::System.DateTime> endWorkDate, global::System.String installerName, global::System.String qCName, Nullable<global::System.DateTime> qCDate, global::System.String workSite, Nullable<global::System.Decimal> actualWorkHours, global::System.String comments, Nullable<global::System.Boolean> completed, Nullable<global::System.Decimal> reading)
        {
            // The short name ObjectParameter comes from the using for System.Data.Objects. It is
            // the same type that the other methods write out in full.
            ObjectParameter vehicleIDParameter;

            // Every field follows the same rule. A supplied value is sent as it is, and a missing
            // one becomes a typed NULL, so the procedure, not this method, decides any defaults.
            if (vehicleID.HasValue)
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", vehicleID);
            }
            else
            {
                vehicleIDParameter = new ObjectParameter("VehicleID", typeof(global::System.Int32));
            }

            ObjectParameter locationIDParameter;

            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(global::System.Int32));
            }

            ObjectParameter batchIDParameter;

            if (batchID.HasValue)
            {
                batchIDParameter = new ObjectParameter("BatchID", batchID);
            }
            else
            {
                batchIDParameter = new ObjectParameter("BatchID", typeof(global::System.Int32));
            }

            ObjectParameter customerOptionIDParameter;

            if (customerOptionID.HasValue)
            {
                customerOptionIDParameter = new ObjectParameter("CustomerOptionID", customerOptionID);
            }
            else
            {
                customerOptionIDParameter = new ObjectParameter("CustomerOptionID", typeof(global::System.Int32));
            }

            ObjectParameter customerOptionActionIDParameter;

            if (customerOptionActionID.HasValue)
            {
                customerOptionActionIDParameter = new ObjectParameter("CustomerOptionActionID", customerOptionActionID);
            }
            else
            {
                customerOptionActionIDParameter = new ObjectParameter("CustomerOptionActionID", typeof(global::System.Int32));
            }

            ObjectParameter cancelledParameter;

            if (cancelled.HasValue)
            {
                cancelledParameter = new ObjectParameter("Cancelled", cancelled);
            }
            else
            {
                cancelledParameter = new ObjectParameter("Cancelled", typeof(global::System.Boolean));
            }

            ObjectParameter beginWorkDateParameter;

            // Dates are passed as DateTime values with no time-zone conversion or truncation here,
            // so a value with a time part is sent with that time part.
            if (beginWorkDate.HasValue)
            {
                beginWorkDateParameter = new ObjectParameter("BeginWorkDate", beginWorkDate);
            }
            else
            {
                beginWorkDateParameter = new ObjectParameter("BeginWorkDate", typeof(global::System.DateTime));
            }

            ObjectParameter endWorkDateParameter;

            if (endWorkDate.HasValue)
            {
                endWorkDateParameter = new ObjectParameter("EndWorkDate", endWorkDate);
            }
            else
            {
                endWorkDateParameter = new ObjectParameter("EndWorkDate", typeof(global::System.DateTime));
            }

            ObjectParameter installerNameParameter;

            // Nullable strings such as InstallerName use the null test, and a supplied name is
            // sent unchanged.
            if (installerName != null)
            {
                installerNameParameter = new ObjectParameter("InstallerName", installerName);
            }
            else
            {
                installerNameParameter = new ObjectParameter("InstallerName", typeof(global::System.String));
            }

            ObjectParameter qCNameParameter;

            if (qCName != null)
            {
                qCNameParameter = new ObjectParameter("QCName", qCName);
            }
            else
            {
                qCNameParameter = new ObjectParameter("QCName", typeof(global::System.String));
            }

            ObjectParameter qCDateParameter;

            if (qCDate.HasValue)
            {
                qCDateParameter = new ObjectParameter("QCDate", qCDate);
            }
            else
            {
                qCDateParameter = new ObjectParameter("QCDate", typeof(global::System.DateTime));
            }

            ObjectParameter workSiteParameter;

            if (workSite != null)
            {
                workSiteParameter = new ObjectParameter("WorkSite", workSite);
            }
            else
            {
                workSiteParameter = new ObjectParameter("WorkSite", typeof(global::System.String));
            }

            ObjectParameter actualWorkHoursParameter;

            // ActualWorkHours is a decimal in this insert, so fractional hours such as 1.5 reach
            // the procedure intact.
            if (actualWorkHours.HasValue)
            {
                actualWorkHoursParameter = new ObjectParameter("ActualWorkHours", actualWorkHours);
            }
            else
            {
                actualWorkHoursParameter = new ObjectParameter("ActualWorkHours", typeof(global::System.Decimal));
            }

            ObjectParameter commentsParameter;

            if (comments != null)
            {
                commentsParameter = new ObjectParameter("Comments", comments);
            }
            else
            {
                commentsParameter = new ObjectParameter("Comments", typeof(global::System.String));
            }

            ObjectParameter completedParameter;

            if (completed.HasValue)
            {
                completedParameter = new ObjectParameter("Completed", completed);
            }
            else
            {
                completedParameter = new ObjectParameter("Completed", typeof(global::System.Boolean));
            }

            ObjectParameter readingParameter;

            // Reading is also a decimal, so its fractional part is kept on the way in.
            if (reading.HasValue)
            {
                readingParameter = new ObjectParameter("Reading", reading);
            }
            else
            {
                readingParameter = new ObjectParameter("Reading", typeof(global::System.Decimal));
            }

            // Although this procedure writes data, the call is made the same way as the reads. The
            // insert happens in the database through the procedure, not through SaveChanges, so no
            // tracked entity changes. Reading the first element gives the decimal the procedure
            // returns, if it returns any.
            return base.ExecuteFunction<Nullable<global::System.Decimal>>("spVehicleWorkOrderItemInsert", vehicleIDParameter, locationIDParameter, batchIDParameter, customerOptionIDParameter, customerOptionActionIDParameter, cancelledParameter, beginWorkDateParameter, endWorkDateParameter, installerNameParameter, qCNameParameter, qCDateParameter, workSiteParameter, actualWorkHoursParameter, commentsParameter, completedParameter, readingParameter);
        }

        #endregion

        #region spVehicleWorkOrderItemSelectByVehicleID

        /// <summary>
        /// Selects work order items by vehicle ID, whole VIN, or both. Each input is sent on its
        /// own, so (null, some VIN) sends VehicleID NULL and the VIN as given.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<spVehicleWorkOrderItemSelectByVehicleID_Result> spVehicleWorkOrderItemSelectByVehicleID(Nullable<global::System.Int32> vehicleID, global::System.String wholeVIN)
        {
            global::System.Data.Objects.ObjectParameter vehicleIDParameter;
            if (vehicleID.HasValue)
            {
                vehicleIDParameter = new global::System.Data.Objects.ObjectParameter("VehicleID", vehicleID);
            }
            else
            {
                vehicleIDParameter = new global::System.Data.Objects.ObjectParameter("VehicleID", typeof(global::System.Int32));
            }

            global::System.Data.Objects.ObjectParameter wholeVINParameter;
            // WholeVIN is a string, so it uses the null test rather than HasValue.
            if (wholeVIN != null)
            {
                wholeVINParameter = new global::System.Data.Objects.ObjectParameter("WholeVIN", wholeVIN);
            }
            else
            {
                wholeVINParameter = new global::System.Data.Objects.ObjectParameter("WholeVIN", typeof(global::System.String));
            }

            // The two parameters follow argument order: VehicleID, then WholeVIN.
            return base.ExecuteFunction<spVehicleWorkOrderItemSelectByVehicleID_Result>("spVehicleWorkOrderItemSelectByVehicleID", vehicleIDParameter, wholeVINParameter);
        }

        #endregion

        #region spVehicleWorkOrderItemUpdateByWorkOrderID_EF

        /// <summary>
        /// Updates the work order item identified by VehicleWorkOrderItemID using fourteen values.
        /// The result is nullable ints, one per row the procedure returns.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<Nullable<global::System.Int32>> spVehicleWorkOrderItemUpdateByWorkOrderID_EF(Nullable<global::System.Int32> vehicleWorkOrderItemID, Nullable<global::System.Int32> customerOptionActionID, Nullable<global::System.Boolean> cancelled, Nullable<global::System.DateTime> beginWorkDate, Nullable<global::System.DateTime> endWorkDate, global::System.String installerName, global::System.String qCName, Nullable<global::System.DateTime> qCDate, Nullable<global::System.Int32> actualWorkHours, global::System.String comments, Nullable<global::System.Int32> locationID, Nullable<global::System.Boolean> completed, global::System.String workSite, Nullable<global::System.Decimal> reading)
        {
            ObjectParameter vehicleWorkOrderItemIDParameter;

            // A null item ID is still sent, as NULL. There is no guard here, so which row changes,
            // if any, is decided by the procedure.
            if (vehicleWorkOrderItemID.HasValue)
            {
                vehicleWorkOrderItemIDParameter = new ObjectParameter("VehicleWorkOrderItemID", vehicleWorkOrderItemID);
            }
            else
            {
                vehicleWorkOrderItemIDParameter = new ObjectParameter("VehicleWorkOrderItemID", typeof(global::System.Int32));
            }

            ObjectParameter customerOptionActionIDParameter;

            if (customerOptionActionID.HasValue)
            {
                customerOptionActionIDParameter = new ObjectParameter("CustomerOptionActionID", customerOptionActionID);
            }
            else
            {
                customerOptionActionIDParameter = new ObjectParameter("CustomerOptionActionID", typeof(global::System.Int32));
            }

            ObjectParameter cancelledParameter;

            if (cancelled.HasValue)
            {
                cancelledParameter = new ObjectParameter("Cancelled", cancelled);
            }
            else
            {
                cancelledParameter = new ObjectParameter("Cancelled", typeof(global::System.Boolean));
            }

            ObjectParameter beginWorkDateParameter;

            if (beginWorkDate.HasValue)
            {
                beginWorkDateParameter = new ObjectParameter("BeginWorkDate", beginWorkDate);
            }
            else
            {
                beginWorkDateParameter = new ObjectParameter("BeginWorkDate", typeof(global::System.DateTime));
            }

            ObjectParameter endWorkDateParameter;

            if (endWorkDate.HasValue)
            {
                endWorkDateParameter = new ObjectParameter("EndWorkDate", endWorkDate);
            }
            else
            {
                endWorkDateParameter = new ObjectParameter("EndWorkDate", typeof(global::System.DateTime));
            }

            ObjectParameter installerNameParameter;

            if (installerName != null)
            {
                installerNameParameter = new ObjectParameter("InstallerName", installerName);
            }
            else
            {
                installerNameParameter = new ObjectParameter("InstallerName", typeof(global::System.String));
            }

            ObjectParameter qCNameParameter;

            if (qCName != null)
            {
                qCNameParameter = new ObjectParameter("QCName", qCName);
            }
            else
            {
                qCNameParameter = new ObjectParameter("QCName", typeof(global::System.String));
            }

            ObjectParameter qCDateParameter;

            if (qCDate.HasValue)
            {
                qCDateParameter = new ObjectParameter("QCDate", qCDate);
            }
            else
            {
                qCDateParameter = new ObjectParameter("QCDate", typeof(global::System.DateTime));
            }

            ObjectParameter actualWorkHoursParameter;

            // Unlike the insert wrapper, ActualWorkHours is an Int32 here. A fractional value such
            // as 1.5 has to be turned into a whole number by the caller before this call.
            if (actualWorkHours.HasValue)
            {
                actualWorkHoursParameter = new ObjectParameter("ActualWorkHours", actualWorkHours);
            }
            else
            {
                // The typed NULL uses Int32 to match the argument's type in this method.
                actualWorkHoursParameter = new ObjectParameter("ActualWorkHours", typeof(global::System.Int32));
            }

            ObjectParameter commentsParameter;

            if (comments != null)
            {
                commentsParameter = new ObjectParameter("Comments", comments);
            }
            else
            {
                commentsParameter = new ObjectParameter("Comments", typeof(global::System.String));
            }

            // LocationID comes after Comments here, and the parameter list passed at the end
            // follows this same order.
            ObjectParameter locationIDParameter;

            if (locationID.HasValue)
            {
                locationIDParameter = new ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new ObjectParameter("LocationID", typeof(global::System.Int32));
            }

            ObjectParameter completedParameter;

            if (completed.HasValue)
            {
                completedParameter = new ObjectParameter("Completed", completed);
            }
            else
            {
                completedParameter = new ObjectParameter("Completed", typeof(global::System.Boolean));
            }

            ObjectParameter workSiteParameter;

            if (workSite != null)
            {
                workSiteParameter = new ObjectParameter("WorkSite", workSite);
            }
            else
            {
                workSiteParameter = new ObjectParameter("WorkSite", typeof(global::System.String));
            }

            ObjectParameter readingParameter;

            if (reading.HasValue)
            {
                readingParameter = new ObjectParameter("Reading", reading);
            }
            else
            {
                readingParameter = new ObjectParameter("Reading", typeof(global::System.Decimal));
            }

            // A NULL passed for any field reaches the procedure as NULL. Whether that clears the
            // column or leaves it as it was is up to the procedure, not this method.
            return base.ExecuteFunction<Nullable<global::System.Int32>>("spVehicleWorkOrderItemUpdateByWorkOrderID_EF", vehicleWorkOrderItemIDParameter, customerOptionActionIDParameter, cancelledParameter, beginWorkDateParameter, endWorkDateParameter, installerNameParameter, qCNameParameter, qCDateParameter, actualWorkHoursParameter, commentsParameter, locationIDParameter, completedParameter, workSiteParameter, readingParameter);
        }

        #endregion

        #region spVinDetailSelectByVINNumber_Events

        /// <summary>
        /// Returns the event rows the procedure finds for one VIN number. It takes the same single
        /// input as the production-status wrapper below, so both can be called with the same
        /// string.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<spVinDetailSelectByVINNumber_Events_Result> spVinDetailSelectByVINNumber_Events(global::System.String vINNumber)
        {
            global::System.Data.Objects.ObjectParameter vINNumberParameter;
            if (vINNumber != null)
            {
                vINNumberParameter = new global::System.Data.Objects.ObjectParameter("VINNumber", vINNumber);
            }
            else
            {
                // A null VIN number still runs the procedure, with a String-typed NULL as its
                // input.
                vINNumberParameter = new global::System.Data.Objects.ObjectParameter("VINNumber", typeof(global::System.String));
            }

            return base.ExecuteFunction<spVinDetailSelectByVINNumber_Events_Result>("spVinDetailSelectByVINNumber_Events", vINNumberParameter);
        }

        #endregion

        #region spVinDetailSelectByVINNumber_ProductionStatus

        /// <summary>
        /// Returns production-status rows for a VIN number. Only the function import and the result
        /// type differ from the events wrapper above.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<spVinDetailSelectByVINNumber_ProductionStatus_Result> spVinDetailSelectByVINNumber_ProductionStatus(global::System.String vINNumber)
        {
            global::System.Data.Objects.ObjectParameter vINNumberParameter;
            if (vINNumber != null)
            {
                vINNumberParameter = new global::System.Data.Objects.ObjectParameter("VINNumber", vINNumber);
            }
            else
            {
                vINNumberParameter = new global::System.Data.Objects.ObjectParameter("VINNumber", typeof(global::System.String));
            }

            // The result is separate from the events result, and each can be enumerated once on
            // its own.
            return base.ExecuteFunction<spVinDetailSelectByVINNumber_ProductionStatus_Result>("spVinDetailSelectByVINNumber_ProductionStatus", vINNumberParameter);
        }

        #endregion

        #region spLocationLookupComboItemByValueExpanded

        /// <summary>
        /// Returns the expanded lookup item rows for a single location ID. The filter variant below
        /// returns a window of items instead.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<spLocationLookupComboItemByValueExpanded_Result> spLocationLookupComboItemByValueExpanded(Nullable<global::System.Int32> locationID)
        {
            global::System.Data.Objects.ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new global::System.Data.Objects.ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new global::System.Data.Objects.ObjectParameter("LocationID", typeof(global::System.Int32));
            }

            return base.ExecuteFunction<spLocationLookupComboItemByValueExpanded_Result>("spLocationLookupComboItemByValueExpanded", locationIDParameter);
        }

        #endregion

        #region spLocationLookupComboItemsByFilterExpanded

        /// <summary>
        /// Works like the manufacturer lookup above, but without ManufacturerID and with
        /// ShowInactive and IgnorePermissions added. Its seven parameters are sent in declared
        /// order.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<spLocationLookupComboItemsByFilterExpanded_Result> spLocationLookupComboItemsByFilterExpanded(Nullable<global::System.Int32> userID, Nullable<global::System.Boolean> showDealers, Nullable<global::System.Boolean> showInactive, Nullable<global::System.Boolean> ignorePermissions, global::System.String filter, Nullable<global::System.Int32> startIndex, Nullable<global::System.Int32> endIndex)
        {
            global::System.Data.Objects.ObjectParameter userIDParameter;
            if (userID.HasValue)
            {
                userIDParameter = new global::System.Data.Objects.ObjectParameter("UserID", userID);
            }
            else
            {
                userIDParameter = new global::System.Data.Objects.ObjectParameter("UserID", typeof(global::System.Int32));
            }

            global::System.Data.Objects.ObjectParameter showDealersParameter;
            if (showDealers.HasValue)
            {
                showDealersParameter = new global::System.Data.Objects.ObjectParameter("ShowDealers", showDealers);
            }
            else
            {
                showDealersParameter = new global::System.Data.Objects.ObjectParameter("ShowDealers", typeof(global::System.Boolean));
            }

            global::System.Data.Objects.ObjectParameter showInactiveParameter;
            if (showInactive.HasValue)
            {
                showInactiveParameter = new global::System.Data.Objects.ObjectParameter("ShowInactive", showInactive);
            }
            else
            {
                showInactiveParameter = new global::System.Data.Objects.ObjectParameter("ShowInactive", typeof(global::System.Boolean));
            }

            global::System.Data.Objects.ObjectParameter ignorePermissionsParameter;
            // IgnorePermissions is only forwarded. This method checks no permissions itself, so
            // any effect of the flag happens in the procedure.
            if (ignorePermissions.HasValue)
            {
                ignorePermissionsParameter = new global::System.Data.Objects.ObjectParameter("IgnorePermissions", ignorePermissions);
            }
            else
            {
                ignorePermissionsParameter = new global::System.Data.Objects.ObjectParameter("IgnorePermissions", typeof(global::System.Boolean));
            }

            global::System.Data.Objects.ObjectParameter filterParameter;
            if (filter != null)
            {
                filterParameter = new global::System.Data.Objects.ObjectParameter("Filter", filter);
            }
            else
            {
                filterParameter = new global::System.Data.Objects.ObjectParameter("Filter", typeof(global::System.String));
            }

            global::System.Data.Objects.ObjectParameter startIndexParameter;
            // The window bounds are handled the same way as in the manufacturer lookup: 0 is a
            // value and only null becomes NULL.
            if (startIndex.HasValue)
            {
                startIndexParameter = new global::System.Data.Objects.ObjectParameter("StartIndex", startIndex);
            }
            else
            {
                startIndexParameter = new global::System.Data.Objects.ObjectParameter("StartIndex", typeof(global::System.Int32));
            }

            global::System.Data.Objects.ObjectParameter endIndexParameter;
            if (endIndex.HasValue)
            {
                endIndexParameter = new global::System.Data.Objects.ObjectParameter("EndIndex", endIndex);
            }
            else
            {
                endIndexParameter = new global::System.Data.Objects.ObjectParameter("EndIndex", typeof(global::System.Int32));
            }

            // UserID is sent alongside IgnorePermissions, so the procedure receives both and
            // decides how they combine.
            return base.ExecuteFunction<spLocationLookupComboItemsByFilterExpanded_Result>("spLocationLookupComboItemsByFilterExpanded", userIDParameter, showDealersParameter, showInactiveParameter, ignorePermissionsParameter, filterParameter, startIndexParameter, endIndexParameter);
        }

        #endregion

        #region spRegionGetRegion

        /// <summary>
        /// Takes no arguments and returns every spRegionGetRegion_Result row the procedure yields.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<spRegionGetRegion_Result> spRegionGetRegion()
        {
            return base.ExecuteFunction<spRegionGetRegion_Result>("spRegionGetRegion");
        }

        #endregion

        #region spCarrierSelectAvailableByLocation

        /// <summary>
        /// Lists carriers available at a location, using the same single-ID pattern as the prebay
        /// wrappers, with the ID sent as LocationID.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<spCarrierSelectAvailableByLocation_Result> spCarrierSelectAvailableByLocation(Nullable<global::System.Int32> locationID)
        {
            global::System.Data.Objects.ObjectParameter locationIDParameter;
            if (locationID.HasValue)
            {
                locationIDParameter = new global::System.Data.Objects.ObjectParameter("LocationID", locationID);
            }
            else
            {
                locationIDParameter = new global::System.Data.Objects.ObjectParameter("LocationID", typeof(global::System.Int32));
            }

            // Like the other wrappers, this one leaves opening and closing the connection to the
            // context. The context should stay undisposed until the returned rows have been read.
            return base.ExecuteFunction<spCarrierSelectAvailableByLocation_Result>("spCarrierSelectAvailableByLocation", locationIDParameter);
        }

        #endregion


        #endregion

    }

    #endregion

}

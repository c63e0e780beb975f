using System;
using System.Data.Objects;
using Melsabex.RALDERIA.EltaVik.Entity;
namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    public partial class RALDERIA_dbo_Entities : BaseContext
    {
        public const string ConnectionString = "RALDERIA_dbo_Entities";
        public const string ContainerName = "RALDERIA_dbo_Entities";

        public RALDERIA_dbo_Entities()
            : base(ConnectionString, ContainerName)
        {
            this.ContextOptions.LazyLoadingEnabled = true;
        }

        public RALDERIA_dbo_Entities(string connectionString)
            : base(connectionString, ContainerName)
        {
            this.ContextOptions.LazyLoadingEnabled = true;
        }

        public RALDERIA_dbo_Entities(System.Data.EntityClient.EntityConnection connection)
            : base(connection, ContainerName)
        {
            this.ContextOptions.LazyLoadingEnabled = true;
        }
        public ObjectResult<spRPTPrebayUsageByHourlyDetail_Result> spRPTPrebayUsageByHourlyDetail(Nullable<int> locationId, Nullable<System.DateTime> rangeStart, Nullable<System.DateTime> rangeEnd)
        {
            ObjectParameter locationIdParameter;
            if (locationId.HasValue)
            {
                locationIdParameter = new ObjectParameter("locationId", locationId);
            }
            else
            {
                locationIdParameter = new ObjectParameter("locationId", typeof(int));
            }
    
            ObjectParameter rangeStartParameter;
            if (rangeStart.HasValue)
            {
                rangeStartParameter = new ObjectParameter("rangeStart", rangeStart);
            }
            else
            {
                rangeStartParameter = new ObjectParameter("rangeStart", typeof(global::System.DateTime));
            }
    
            ObjectParameter rangeEndParameter;
            if (rangeEnd.HasValue)
            {
                rangeEndParameter = new ObjectParameter("rangeEnd", rangeEnd);
            }
            else
            {
                rangeEndParameter = new ObjectParameter("rangeEnd", typeof(global::System.DateTime));
            }
    
            return ExecuteFunction<spRPTPrebayUsageByHourlyDetail_Result>("spRPTPrebayUsageByHourlyDetail", locationIdParameter, rangeStartParameter, rangeEndParameter);
        }
    
        public ObjectResult<spCustomerSelectByCustomerID_Result> spCustomerSelectByCustomerID(Nullable<int> customerID)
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
    
            return ExecuteFunction<spCustomerSelectByCustomerID_Result>("spCustomerSelectByCustomerID", customerIDParameter);
        }
    
        public ObjectResult<spLocationSelectByUserPrivilege_Result> spLocationSelectByUserPrivilege(Nullable<int> locationID, Nullable<bool> showInactive, Nullable<int> userID)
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
    
            ObjectParameter showInactiveParameter;
            if (showInactive.HasValue)
            {
                showInactiveParameter = new ObjectParameter("ShowInactive", showInactive);
            }
            else
            {
                showInactiveParameter = new ObjectParameter("ShowInactive", typeof(bool));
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
    
            return ExecuteFunction<spLocationSelectByUserPrivilege_Result>("spLocationSelectByUserPrivilege", locationIDParameter, showInactiveParameter, userIDParameter);
        }
    
        public ObjectResult<spLocationSelectByLocationID_Result> spLocationSelectByLocationID(Nullable<int> locationID)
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
    
            return ExecuteFunction<spLocationSelectByLocationID_Result>("spLocationSelectByLocationID", locationIDParameter);
        }
    
        public ObjectResult<spCustomerSelectByUserID_Result> spCustomerSelectByUserID(Nullable<int> userID, Nullable<bool> showInactive)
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
    
            ObjectParameter showInactiveParameter;
            if (showInactive.HasValue)
            {
                showInactiveParameter = new ObjectParameter("ShowInactive", showInactive);
            }
            else
            {
                showInactiveParameter = new ObjectParameter("ShowInactive", typeof(bool));
            }
    
            return ExecuteFunction<spCustomerSelectByUserID_Result>("spCustomerSelectByUserID", userIDParameter, showInactiveParameter);
        }
    
        public ObjectResult<spLocationSearch_Result> spLocationSearch(string locationName, Nullable<short> rowCount, Nullable<bool> like, Nullable<bool> showInactive, Nullable<int> userID, Nullable<int> customerID)
        {
            ObjectParameter locationNameParameter;
            if (locationName != null)
            {
                locationNameParameter = new ObjectParameter("LocationName", locationName);
            }
            else
            {
                locationNameParameter = new ObjectParameter("LocationName", typeof(string));
            }
    
            ObjectParameter rowCountParameter;
            if (rowCount.HasValue)
            {
                rowCountParameter = new ObjectParameter("RowCount", rowCount);
            }
            else
            {
                rowCountParameter = new ObjectParameter("RowCount", typeof(short));
            }
    
            ObjectParameter likeParameter;
            if (like.HasValue)
            {
                likeParameter = new ObjectParameter("Like", like);
            }
            else
            {
                likeParameter = new ObjectParameter("Like", typeof(bool));
            }
    
            ObjectParameter showInactiveParameter;
            if (showInactive.HasValue)
            {
                showInactiveParameter = new ObjectParameter("ShowInactive", showInactive);
            }
            else
            {
                showInactiveParameter = new ObjectParameter("ShowInactive", typeof(bool));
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
    
            ObjectParameter customerIDParameter;
            if (customerID.HasValue)
            {
                customerIDParameter = new ObjectParameter("CustomerID", customerID);
            }
            else
            {
                customerIDParameter = new ObjectParameter("CustomerID", typeof(int));
            }
    
            return ExecuteFunction<spLocationSearch_Result>("spLocationSearch", locationNameParameter, rowCountParameter, likeParameter, showInactiveParameter, userIDParameter, customerIDParameter);
        }
    
        public ObjectResult<spLocationAlertSelectDistributionList_Result> spLocationAlertSelectDistributionList(Nullable<int> locationID, Nullable<int> customerID, string alertTypeCode, ObjectParameter distributionList)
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
    
            ObjectParameter customerIDParameter;
            if (customerID.HasValue)
            {
                customerIDParameter = new ObjectParameter("CustomerID", customerID);
            }
            else
            {
                customerIDParameter = new ObjectParameter("CustomerID", typeof(int));
            }
    
            ObjectParameter alertTypeCodeParameter;
            if (alertTypeCode != null)
            {
                alertTypeCodeParameter = new ObjectParameter("AlertTypeCode", alertTypeCode);
            }
            else
            {
                alertTypeCodeParameter = new ObjectParameter("AlertTypeCode", typeof(string));
            }
    
            return ExecuteFunction<spLocationAlertSelectDistributionList_Result>("spLocationAlertSelectDistributionList", locationIDParameter, customerIDParameter, alertTypeCodeParameter, distributionList);
        }
    
        public ObjectResult<spAlertTypeNotificationOptionFetchByAlertType_Result> spAlertTypeNotificationOptionFetchByAlertType(Nullable<int> customerID, string alertTypeCode)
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
    
            ObjectParameter alertTypeCodeParameter;
            if (alertTypeCode != null)
            {
                alertTypeCodeParameter = new ObjectParameter("alertTypeCode", alertTypeCode);
            }
            else
            {
                alertTypeCodeParameter = new ObjectParameter("alertTypeCode", typeof(string));
            }
    
            return ExecuteFunction<spAlertTypeNotificationOptionFetchByAlertType_Result>("spAlertTypeNotificationOptionFetchByAlertType", customerIDParameter, alertTypeCodeParameter);
        }
    
        public ObjectResult<spLocationSearchByCustomerIDList_Result> spLocationSearchByCustomerIDList(string locationName, Nullable<short> rowCount, Nullable<bool> like, Nullable<bool> showInactive, Nullable<int> userID, string customerIDList, Nullable<bool> showDealers)
        {
            ObjectParameter locationNameParameter;
            if (locationName != null)
            {
                locationNameParameter = new ObjectParameter("LocationName", locationName);
            }
            else
            {
                locationNameParameter = new ObjectParameter("LocationName", typeof(string));
            }
    
            ObjectParameter rowCountParameter;
            if (rowCount.HasValue)
            {
                rowCountParameter = new ObjectParameter("RowCount", rowCount);
            }
            else
            {
                rowCountParameter = new ObjectParameter("RowCount", typeof(short));
            }
    
            ObjectParameter likeParameter;
            if (like.HasValue)
            {
                likeParameter = new ObjectParameter("Like", like);
            }
            else
            {
                likeParameter = new ObjectParameter("Like", typeof(bool));
            }
    
            ObjectParameter showInactiveParameter;
            if (showInactive.HasValue)
            {
                showInactiveParameter = new ObjectParameter("ShowInactive", showInactive);
            }
            else
            {
                showInactiveParameter = new ObjectParameter("ShowInactive", typeof(bool));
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
    
            ObjectParameter customerIDListParameter;
            if (customerIDList != null)
            {
                customerIDListParameter = new ObjectParameter("CustomerIDList", customerIDList);
            }
            else
            {
                customerIDListParameter = new ObjectParameter("CustomerIDList", typeof(string));
            }
    
            ObjectParameter showDealersParameter;
            if (showDealers.HasValue)
            {
                showDealersParameter = new ObjectParameter("ShowDealers", showDealers);
            }
            else
            {
                showDealersParameter = new ObjectParameter("ShowDealers", typeof(bool));
            }
    
            return ExecuteFunction<spLocationSearchByCustomerIDList_Result>("spLocationSearchByCustomerIDList", locationNameParameter, rowCountParameter, likeParameter, showInactiveParameter, userIDParameter, customerIDListParameter, showDealersParameter);
        }
    
        public ObjectResult<spParkZoneSelectByLocationID_Result> spParkZoneSelectByLocationID(Nullable<int> locationID)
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
    
            return ExecuteFunction<spParkZoneSelectByLocationID_Result>("spParkZoneSelectByLocationID", locationIDParameter);
        }
    
        public ObjectResult<spCarrierLookupSelectAll_Result> spCarrierLookupSelectAll()
        {
            return ExecuteFunction<spCarrierLookupSelectAll_Result>("spCarrierLookupSelectAll");
        }
    
        public ObjectResult<spLocationSelectByUserIDCustomerIDs_Result> spLocationSelectByUserIDCustomerIDs(Nullable<int> userID, string customerIDs, Nullable<bool> showActiveOnly)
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
    
            ObjectParameter customerIDsParameter;
            if (customerIDs != null)
            {
                customerIDsParameter = new ObjectParameter("CustomerIDs", customerIDs);
            }
            else
            {
                customerIDsParameter = new ObjectParameter("CustomerIDs", typeof(string));
            }
    
            ObjectParameter showActiveOnlyParameter;
            if (showActiveOnly.HasValue)
            {
                showActiveOnlyParameter = new ObjectParameter("ShowActiveOnly", showActiveOnly);
            }
            else
            {
                showActiveOnlyParameter = new ObjectParameter("ShowActiveOnly", typeof(bool));
            }
    
            return ExecuteFunction<spLocationSelectByUserIDCustomerIDs_Result>("spLocationSelectByUserIDCustomerIDs", userIDParameter, customerIDsParameter, showActiveOnlyParameter);
        }
    
        public ObjectResult<spTransportationModeFetchAll_Result> spTransportationModeFetchAll(Nullable<bool> enabled)
        {
            ObjectParameter enabledParameter;
            if (enabled.HasValue)
            {
                enabledParameter = new ObjectParameter("Enabled", enabled);
            }
            else
            {
                enabledParameter = new ObjectParameter("Enabled", typeof(bool));
            }
    
            return ExecuteFunction<spTransportationModeFetchAll_Result>("spTransportationModeFetchAll", enabledParameter);
        }
    
        public ObjectResult<spEstimatedTransitTimeFetchByID_Result> spEstimatedTransitTimeFetchByID(Nullable<int> iD)
        {
            ObjectParameter iDParameter;
            if (iD.HasValue)
            {
                iDParameter = new ObjectParameter("ID", iD);
            }
            else
            {
                iDParameter = new ObjectParameter("ID", typeof(int));
            }
    
            return ExecuteFunction<spEstimatedTransitTimeFetchByID_Result>("spEstimatedTransitTimeFetchByID", iDParameter);
        }
    
        public ObjectResult<Nullable<decimal>> spEstimatedTransitTimeInsert(Nullable<int> customerID, Nullable<int> transportationModeID, Nullable<int> originID, Nullable<int> destinationID, string borderCrossingLocation, Nullable<decimal> daysFromOriginToBorder, Nullable<decimal> daysFromBorderToDestination, Nullable<decimal> daysEstimatedTransit, Nullable<int> userID, Nullable<System.DateTime> endEffectiveDate, Nullable<int> endEffectiveDateUserID, Nullable<System.DateTime> modifyDate, Nullable<int> modifiedLastByUserID, string comment)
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
    
            ObjectParameter transportationModeIDParameter;
            if (transportationModeID.HasValue)
            {
                transportationModeIDParameter = new ObjectParameter("TransportationModeID", transportationModeID);
            }
            else
            {
                transportationModeIDParameter = new ObjectParameter("TransportationModeID", typeof(int));
            }
    
            ObjectParameter originIDParameter;
            if (originID.HasValue)
            {
                originIDParameter = new ObjectParameter("OriginID", originID);
            }
            else
            {
                originIDParameter = new ObjectParameter("OriginID", typeof(int));
            }
    
            ObjectParameter destinationIDParameter;
            if (destinationID.HasValue)
            {
                destinationIDParameter = new ObjectParameter("DestinationID", destinationID);
            }
            else
            {
                destinationIDParameter = new ObjectParameter("DestinationID", typeof(int));
            }
    
            ObjectParameter borderCrossingLocationParameter;
            if (borderCrossingLocation != null)
            {
                borderCrossingLocationParameter = new ObjectParameter("BorderCrossingLocation", borderCrossingLocation);
            }
            else
            {
                borderCrossingLocationParameter = new ObjectParameter("BorderCrossingLocation", typeof(string));
            }
    
            ObjectParameter daysFromOriginToBorderParameter;
            if (daysFromOriginToBorder.HasValue)
            {
                daysFromOriginToBorderParameter = new ObjectParameter("DaysFromOriginToBorder", daysFromOriginToBorder);
            }
            else
            {
                daysFromOriginToBorderParameter = new ObjectParameter("DaysFromOriginToBorder", typeof(decimal));
            }
    
            ObjectParameter daysFromBorderToDestinationParameter;
            if (daysFromBorderToDestination.HasValue)
            {
                daysFromBorderToDestinationParameter = new ObjectParameter("DaysFromBorderToDestination", daysFromBorderToDestination);
            }
            else
            {
                daysFromBorderToDestinationParameter = new ObjectParameter("DaysFromBorderToDestination", typeof(decimal));
            }
    
            ObjectParameter daysEstimatedTransitParameter;
            if (daysEstimatedTransit.HasValue)
            {
                daysEstimatedTransitParameter = new ObjectParameter("DaysEstimatedTransit", daysEstimatedTransit);
            }
            else
            {
                daysEstimatedTransitParameter = new ObjectParameter("DaysEstimatedTransit", typeof(decimal));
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
    
            ObjectParameter endEffectiveDateParameter;
            if (endEffectiveDate.HasValue)
            {
                endEffectiveDateParameter = new ObjectParameter("EndEffectiveDate", endEffectiveDate);
            }
            else
            {
                endEffectiveDateParameter = new ObjectParameter("EndEffectiveDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter endEffectiveDateUserIDParameter;
            if (endEffectiveDateUserID.HasValue)
            {
                endEffectiveDateUserIDParameter = new ObjectParameter("EndEffectiveDateUserID", endEffectiveDateUserID);
            }
            else
            {
                endEffectiveDateUserIDParameter = new ObjectParameter("EndEffectiveDateUserID", typeof(int));
            }
    
            ObjectParameter modifyDateParameter;
            if (modifyDate.HasValue)
            {
                modifyDateParameter = new ObjectParameter("ModifyDate", modifyDate);
            }
            else
            {
                modifyDateParameter = new ObjectParameter("ModifyDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter modifiedLastByUserIDParameter;
            if (modifiedLastByUserID.HasValue)
            {
                modifiedLastByUserIDParameter = new ObjectParameter("ModifiedLastByUserID", modifiedLastByUserID);
            }
            else
            {
                modifiedLastByUserIDParameter = new ObjectParameter("ModifiedLastByUserID", typeof(int));
            }
    
            ObjectParameter commentParameter;
            if (comment != null)
            {
                commentParameter = new ObjectParameter("Comment", comment);
            }
            else
            {
                commentParameter = new ObjectParameter("Comment", typeof(string));
            }
    
            return ExecuteFunction<Nullable<decimal>>("spEstimatedTransitTimeInsert", customerIDParameter, transportationModeIDParameter, originIDParameter, destinationIDParameter, borderCrossingLocationParameter, daysFromOriginToBorderParameter, daysFromBorderToDestinationParameter, daysEstimatedTransitParameter, userIDParameter, endEffectiveDateParameter, endEffectiveDateUserIDParameter, modifyDateParameter, modifiedLastByUserIDParameter, commentParameter);
        }
    
        public ObjectResult<Nullable<int>> spEstimatedTransitTimeUpdateByID(Nullable<int> iD, Nullable<int> customerID, Nullable<int> transportationModeID, Nullable<int> originID, Nullable<int> destinationID, string borderCrossingLocation, Nullable<decimal> daysFromOriginToBorder, Nullable<decimal> daysFromBorderToDestination, Nullable<decimal> daysEstimatedTransit, Nullable<int> userID, Nullable<System.DateTime> endEffectiveDate, Nullable<int> endEffectiveDateUserID, Nullable<System.DateTime> modifyDate, Nullable<int> modifiedLastByUserID, string comment)
        {
            ObjectParameter iDParameter;
            if (iD.HasValue)
            {
                iDParameter = new ObjectParameter("ID", iD);
            }
            else
            {
                iDParameter = new ObjectParameter("ID", typeof(int));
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
    
            ObjectParameter transportationModeIDParameter;
            if (transportationModeID.HasValue)
            {
                transportationModeIDParameter = new ObjectParameter("TransportationModeID", transportationModeID);
            }
            else
            {
                transportationModeIDParameter = new ObjectParameter("TransportationModeID", typeof(int));
            }
    
            ObjectParameter originIDParameter;
            if (originID.HasValue)
            {
                originIDParameter = new ObjectParameter("OriginID", originID);
            }
            else
            {
                originIDParameter = new ObjectParameter("OriginID", typeof(int));
            }
    
            ObjectParameter destinationIDParameter;
            if (destinationID.HasValue)
            {
                destinationIDParameter = new ObjectParameter("DestinationID", destinationID);
            }
            else
            {
                destinationIDParameter = new ObjectParameter("DestinationID", typeof(int));
            }
    
            ObjectParameter borderCrossingLocationParameter;
            if (borderCrossingLocation != null)
            {
                borderCrossingLocationParameter = new ObjectParameter("BorderCrossingLocation", borderCrossingLocation);
            }
            else
            {
                borderCrossingLocationParameter = new ObjectParameter("BorderCrossingLocation", typeof(string));
            }
    
            ObjectParameter daysFromOriginToBorderParameter;
            if (daysFromOriginToBorder.HasValue)
            {
                daysFromOriginToBorderParameter = new ObjectParameter("DaysFromOriginToBorder", daysFromOriginToBorder);
            }
            else
            {
                daysFromOriginToBorderParameter = new ObjectParameter("DaysFromOriginToBorder", typeof(decimal));
            }
    
            ObjectParameter daysFromBorderToDestinationParameter;
            if (daysFromBorderToDestination.HasValue)
            {
                daysFromBorderToDestinationParameter = new ObjectParameter("DaysFromBorderToDestination", daysFromBorderToDestination);
            }
            else
            {
                daysFromBorderToDestinationParameter = new ObjectParameter("DaysFromBorderToDestination", typeof(decimal));
            }
    
            ObjectParameter daysEstimatedTransitParameter;
            if (daysEstimatedTransit.HasValue)
            {
                daysEstimatedTransitParameter = new ObjectParameter("DaysEstimatedTransit", daysEstimatedTransit);
            }
            else
            {
                daysEstimatedTransitParameter = new ObjectParameter("DaysEstimatedTransit", typeof(decimal));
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
    
            ObjectParameter endEffectiveDateParameter;
            if (endEffectiveDate.HasValue)
            {
                endEffectiveDateParameter = new ObjectParameter("EndEffectiveDate", endEffectiveDate);
            }
            else
            {
                endEffectiveDateParameter = new ObjectParameter("EndEffectiveDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter endEffectiveDateUserIDParameter;
            if (endEffectiveDateUserID.HasValue)
            {
                endEffectiveDateUserIDParameter = new ObjectParameter("EndEffectiveDateUserID", endEffectiveDateUserID);
            }
            else
            {
                endEffectiveDateUserIDParameter = new ObjectParameter("EndEffectiveDateUserID", typeof(int));
            }
    
            ObjectParameter modifyDateParameter;
            if (modifyDate.HasValue)
            {
                modifyDateParameter = new ObjectParameter("ModifyDate", modifyDate);
            }
            else
            {
                modifyDateParameter = new ObjectParameter("ModifyDate", typeof(global::System.DateTime));
            }
    
            ObjectParameter modifiedLastByUserIDParameter;
            if (modifiedLastByUserID.HasValue)
            {
                modifiedLastByUserIDParameter = new ObjectParameter("ModifiedLastByUserID", modifiedLastByUserID);
            }
            else
            {
                modifiedLastByUserIDParameter = new ObjectParameter("ModifiedLastByUserID", typeof(int));
            }
    
            ObjectParameter commentParameter;
            if (comment != null)
            {
                commentParameter = new ObjectParameter("Comment", comment);
            }
            else
            {
                commentParameter = new ObjectParameter("Comment", typeof(string));
            }
    
            return ExecuteFunction<Nullable<int>>("spEstimatedTransitTimeUpdateByID", iDParameter, customerIDParameter, transportationModeIDParameter, originIDParameter, destinationIDParameter, borderCrossingLocationParameter, daysFromOriginToBorderParameter, daysFromBorderToDestinationParameter, daysEstimatedTransitParameter, userIDParameter, endEffectiveDateParameter, endEffectiveDateUserIDParameter, modifyDateParameter, modifiedLastByUserIDParameter, commentParameter);
        }
    
        public ObjectResult<spEstimatedTransitTimeFetchAllByCustomerList_Result> spEstimatedTransitTimeFetchAllByCustomerList(string customerIDList)
        {
            ObjectParameter customerIDListParameter;
            if (customerIDList != null)
            {
                customerIDListParameter = new ObjectParameter("CustomerIDList", customerIDList);
            }
            else
            {
                customerIDListParameter = new ObjectParameter("CustomerIDList", typeof(string));
            }
    
            return ExecuteFunction<spEstimatedTransitTimeFetchAllByCustomerList_Result>("spEstimatedTransitTimeFetchAllByCustomerList", customerIDListParameter);
        }
    
        public ObjectResult<spLocationFinderResultsByUserIDCustomerIDs_Result> spLocationFinderResultsByUserIDCustomerIDs(Nullable<int> userID, string customerIDList, Nullable<bool> showActiveOnly, Nullable<bool> showDealers, string delimiter)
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
    
            ObjectParameter customerIDListParameter;
            if (customerIDList != null)
            {
                customerIDListParameter = new ObjectParameter("CustomerIDList", customerIDList);
            }
            else
            {
                customerIDListParameter = new ObjectParameter("CustomerIDList", typeof(string));
            }
    
            ObjectParameter showActiveOnlyParameter;
            if (showActiveOnly.HasValue)
            {
                showActiveOnlyParameter = new ObjectParameter("ShowActiveOnly", showActiveOnly);
            }
            else
            {
                showActiveOnlyParameter = new ObjectParameter("ShowActiveOnly", typeof(bool));
            }
    
            ObjectParameter showDealersParameter;
            if (showDealers.HasValue)
            {
                showDealersParameter = new ObjectParameter("ShowDealers", showDealers);
            }
            else
            {
                showDealersParameter = new ObjectParameter("ShowDealers", typeof(bool));
            }
    
            ObjectParameter delimiterParameter;
            if (delimiter != null)
            {
                delimiterParameter = new ObjectParameter("Delimiter", delimiter);
            }
            else
            {
                delimiterParameter = new ObjectParameter("Delimiter", typeof(string));
            }
    
            return ExecuteFunction<spLocationFinderResultsByUserIDCustomerIDs_Result>("spLocationFinderResultsByUserIDCustomerIDs", userIDParameter, customerIDListParameter, showActiveOnlyParameter, showDealersParameter, delimiterParameter);
        }
    
        public ObjectResult<spCustomerLocationsFetchByLocationID_Result> spCustomerLocationsFetchByLocationID(Nullable<int> locationID)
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
    
            return ExecuteFunction<spCustomerLocationsFetchByLocationID_Result>("spCustomerLocationsFetchByLocationID", locationIDParameter);
        }
    }
}

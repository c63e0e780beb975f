#pragma warning disable 1591

namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    using System;
    using System.Data.Objects;
    using System.Data.EntityClient;
    using System.ComponentModel;
    using System.Xml.Serialization;
    using Melsabex.RALDERIA.EltaVik.Entity;
    
    public partial class RALDERIA_dbo_Entities : BaseContext
    {
        /// <summary>
        /// Calls the function import spParkZoneRowFetchByPrebayRuleGroupID with one key and returns
        /// its rows typed as spParkZoneRowFetchByPrebayRuleGroupID_Result.
        /// </summary>
        public ObjectResult<spParkZoneRowFetchByPrebayRuleGroupID_Result> spParkZoneRowFetchByPrebayRuleGroupID(Nullable<int> prebayRuleGroupID)
        {
            // With prebayRuleGroupID = 7 this builds a parameter named PrebayRuleGroupID holding
            // 7. With null it builds one declared as int with no value, so the procedure still
            // gets the parameter, as NULL, instead of losing it. The type argument is needed
            // because a null value carries no type of its own.
            var prebayRuleGroupIDParameter = prebayRuleGroupID.HasValue ?
                new ObjectParameter("PrebayRuleGroupID", prebayRuleGroupID) :
                new ObjectParameter("PrebayRuleGroupID", typeof(int));
    
            // The string must equal the function import's name in the model, and each parameter
            // name must equal a declared parameter of that import. The ObjectResult can be
            // enumerated only once, so a caller that needs the rows twice has to copy them into a
            // list first.
            return this.ExecuteFunction<spParkZoneRowFetchByPrebayRuleGroupID_Result>("spParkZoneRowFetchByPrebayRuleGroupID", prebayRuleGroupIDParameter);
        }
    
        /// <summary>
        /// Same shape as the group lookup, keyed on a single PrebayRuleID instead of a rule group.
        /// </summary>
        public ObjectResult<spParkZoneRowFetchByPrebayRuleID_Result> spParkZoneRowFetchByPrebayRuleID(Nullable<int> prebayRuleID)
        {
            // A null prebayRuleID is sent as NULL through an int-typed parameter with no value,
            // not as 0.
            var prebayRuleIDParameter = prebayRuleID.HasValue ?
                new ObjectParameter("PrebayRuleID", prebayRuleID) :
                new ObjectParameter("PrebayRuleID", typeof(int));
    
            // Rows come back as spParkZoneRowFetchByPrebayRuleID_Result. This is a different type
            // from the group lookup's result, so rows from the two calls cannot be mixed in one
            // typed collection.
            return this.ExecuteFunction<spParkZoneRowFetchByPrebayRuleID_Result>("spParkZoneRowFetchByPrebayRuleID", prebayRuleIDParameter);
        }
    
        /// <summary>
        /// Takes two keys. Each key is resolved on its own, so either, both or neither may be null,
        /// and the procedure decides what a NULL key means.
        /// </summary>
        public ObjectResult<spParkZoneRowFetchByPrebayRuleIDParkZoneID_Result> spParkZoneRowFetchByPrebayRuleIDParkZoneID(Nullable<int> prebayRuleID, Nullable<int> parkZoneID)
        {
            var prebayRuleIDParameter = prebayRuleID.HasValue ?
                new ObjectParameter("PrebayRuleID", prebayRuleID) :
                new ObjectParameter("PrebayRuleID", typeof(int));
    
            // The name strings "PrebayRuleID" and "ParkZoneID" must match the import's declared
            // parameters. Changing either one makes the call fail to match the model.
            var parkZoneIDParameter = parkZoneID.HasValue ?
                new ObjectParameter("ParkZoneID", parkZoneID) :
                new ObjectParameter("ParkZoneID", typeof(int));
    
            // Both parameters are handed over in the order of the method's arguments, rule first
            // and zone second.
            return this.ExecuteFunction<spParkZoneRowFetchByPrebayRuleIDParkZoneID_Result>("spParkZoneRowFetchByPrebayRuleIDParkZoneID", prebayRuleIDParameter, parkZoneIDParameter);
        }
    
        /// <summary>
        /// Has no arguments, so only the import name reaches ExecuteFunction, with an empty
        /// parameter list.
        /// </summary>
        public ObjectResult<spParkZoneRowTypeFetchAll_Result> spParkZoneRowTypeFetchAll()
        {
            // Every row the procedure returns is materialised as spParkZoneRowTypeFetchAll_Result
            // when the result is enumerated.
            return this.ExecuteFunction<spParkZoneRowTypeFetchAll_Result>("spParkZoneRowTypeFetchAll");
        }
    
        /// <summary>
        /// Sends ten customer values to dbo_spCustomerInsert and returns what it yields as a
        /// sequence of nullable ints. A database NULL appears as a null element rather than raising
        /// an error.
        /// </summary>
        public ObjectResult<Nullable<int>> dbo_spCustomerInsert(Nullable<int> customerID, string customerName, string description, Nullable<bool> active, Nullable<int> privilegeID, string acuityCustomerNumber, string customerCode, Nullable<int> createUserId, Nullable<System.DateTime> endEffectiveDate, Nullable<int> endUserID)
        {
            // The caller supplies the CustomerID itself. A null key is passed on as NULL, and how
            // the procedure treats it is decided there.
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            // Strings are tested with != null instead of HasValue because string is a reference
            // type. A null name becomes a string-typed parameter with no value.
            var customerNameParameter = customerName != null ?
                new ObjectParameter("CustomerName", customerName) :
                new ObjectParameter("CustomerName", typeof(string));
    
            var descriptionParameter = description != null ?
                new ObjectParameter("Description", description) :
                new ObjectParameter("Description", typeof(string));
    
            // Active is tri-state: true and false are sent as given, and null is sent as NULL,
            // which is not the same as false.
            var activeParameter = active.HasValue ?
                new ObjectParameter("Active", active) :
                new ObjectParameter("Active", typeof(bool));
    
            var privilegeIDParameter = privilegeID.HasValue ?
                new ObjectParameter("PrivilegeID", privilegeID) :
                new ObjectParameter("PrivilegeID", typeof(int));
    
            var acuityCustomerNumberParameter = acuityCustomerNumber != null ?
                new ObjectParameter("AcuityCustomerNumber", acuityCustomerNumber) :
                new ObjectParameter("AcuityCustomerNumber", typeof(string));
    
            var customerCodeParameter = customerCode != null ?
                new ObjectParameter("CustomerCode", customerCode) :
                new ObjectParameter("CustomerCode", typeof(string));
    
            // This parameter name is spelled "CreateUserId", while the later one is "EndUserID".
            // Each string has to stay exactly as written to match the import.
            var createUserIdParameter = createUserId.HasValue ?
                new ObjectParameter("CreateUserId", createUserId) :
                new ObjectParameter("CreateUserId", typeof(int));
    
            // A supplied endEffectiveDate is sent with its time part. A null one becomes a
            // DateTime-typed parameter with no value.
            var endEffectiveDateParameter = endEffectiveDate.HasValue ?
                new ObjectParameter("EndEffectiveDate", endEffectiveDate) :
                new ObjectParameter("EndEffectiveDate", typeof(System.DateTime));
    
            var endUserIDParameter = endUserID.HasValue ?
                new ObjectParameter("EndUserID", endUserID) :
                new ObjectParameter("EndUserID", typeof(int));
    
            // All ten parameters go to ExecuteFunction in the same order as the method's
            // arguments.
            return this.ExecuteFunction<Nullable<int>>("dbo_spCustomerInsert", customerIDParameter, customerNameParameter, descriptionParameter, activeParameter, privilegeIDParameter, acuityCustomerNumberParameter, customerCodeParameter, createUserIdParameter, endEffectiveDateParameter, endUserIDParameter);
        }
    
        /// <summary>
        /// Parameterless call, whose rows are typed as dbo_spCustomerSelectMaxID_Result.
        /// </summary>
        public ObjectResult<dbo_spCustomerSelectMaxID_Result> dbo_spCustomerSelectMaxID()
        {
            return this.ExecuteFunction<dbo_spCustomerSelectMaxID_Result>("dbo_spCustomerSelectMaxID");
        }
    
        /// <summary>
        /// Sends five manufacturer values to dbo_spManufacturerInsert and returns a sequence of
        /// nullable ints, like the customer insert.
        /// </summary>
        public ObjectResult<Nullable<int>> dbo_spManufacturerInsert(Nullable<int> manufacturerID, string manufacturerName, Nullable<bool> fdActive, Nullable<int> privilegeID, Nullable<int> iDMCompanyID)
        {
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));
    
            var manufacturerNameParameter = manufacturerName != null ?
                new ObjectParameter("ManufacturerName", manufacturerName) :
                new ObjectParameter("ManufacturerName", typeof(string));
    
            // The parameter name here is "fdActive", not "Active" as in the customer calls, and it
            // must stay that way to match the import.
            var fdActiveParameter = fdActive.HasValue ?
                new ObjectParameter("fdActive", fdActive) :
                new ObjectParameter("fdActive", typeof(bool));
    
            var privilegeIDParameter = privilegeID.HasValue ?
                new ObjectParameter("PrivilegeID", privilegeID) :
                new ObjectParameter("PrivilegeID", typeof(int));
    
            // A null iDMCompanyID is passed as NULL through an int-typed parameter.
            var iDMCompanyIDParameter = iDMCompanyID.HasValue ?
                new ObjectParameter("IDMCompanyID", iDMCompanyID) :
                new ObjectParameter("IDMCompanyID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("dbo_spManufacturerInsert", manufacturerIDParameter, manufacturerNameParameter, fdActiveParameter, privilegeIDParameter, iDMCompanyIDParameter);
        }
    
        /// <summary>
        /// Takes one filter flag and returns manufacturer rows as
        /// dbo_spManufacturerSelectAll_Result.
        /// </summary>
        public ObjectResult<dbo_spManufacturerSelectAll_Result> dbo_spManufacturerSelectAll(Nullable<bool> showActiveOnly)
        {
            // A null showActiveOnly is sent as NULL, not false, so the procedure alone decides
            // what rows that case returns.
            var showActiveOnlyParameter = showActiveOnly.HasValue ?
                new ObjectParameter("ShowActiveOnly", showActiveOnly) :
                new ObjectParameter("ShowActiveOnly", typeof(bool));
    
            return this.ExecuteFunction<dbo_spManufacturerSelectAll_Result>("dbo_spManufacturerSelectAll", showActiveOnlyParameter);
        }
    
        /// <summary>
        /// Sends a manufacturer key and an active flag. The name dbo_spManufcatuerUpdate, used both
        /// as the method name and as the string below, must be kept letter for letter as the
        /// model's function import name.
        /// </summary>
        public ObjectResult<Nullable<int>> dbo_spManufcatuerUpdate(Nullable<int> manufacturerID, Nullable<bool> active)
        {
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));
    
            // Passing false sends an explicit false, while passing null sends NULL.
            var activeParameter = active.HasValue ?
                new ObjectParameter("Active", active) :
                new ObjectParameter("Active", typeof(bool));
    
            return this.ExecuteFunction<Nullable<int>>("dbo_spManufcatuerUpdate", manufacturerIDParameter, activeParameter);
        }
    
        /// <summary>
        /// Customer counterpart of the manufacturer flag call, taking the same two-parameter shape:
        /// an int key and a nullable bool.
        /// </summary>
        public ObjectResult<Nullable<int>> dbo_spCustomerUpdateActive(Nullable<int> customerID, Nullable<bool> active)
        {
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            var activeParameter = active.HasValue ?
                new ObjectParameter("Active", active) :
                new ObjectParameter("Active", typeof(bool));
    
            // Returns nullable ints; what the number means is defined by the procedure, not here.
            return this.ExecuteFunction<Nullable<int>>("dbo_spCustomerUpdateActive", customerIDParameter, activeParameter);
        }
    
        /// <summary>
        /// Sends ten vehicle-location values: four int keys, two strings, a begin and an end date,
        /// and two load keys. It returns a sequence of nullable ints.
        /// </summary>
        public ObjectResult<Nullable<int>> spVehicleLocationInsert(Nullable<int> vehicleID, Nullable<int> vehicleEventID, Nullable<int> locationID, Nullable<int> parkZoneID, string bayLocation, string comment, Nullable<System.DateTime> beginDate, Nullable<System.DateTime> endDate, Nullable<int> beginLoadID, Nullable<int> endLoadID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));
    
            var vehicleEventIDParameter = vehicleEventID.HasValue ?
                new ObjectParameter("VehicleEventID", vehicleEventID) :
                new ObjectParameter("VehicleEventID", typeof(int));
    
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            var parkZoneIDParameter = parkZoneID.HasValue ?
                new ObjectParameter("ParkZoneID", parkZoneID) :
                new ObjectParameter("ParkZoneID", typeof(int));
    
            // BayLocation and Comment are strings, so a null in either becomes a string-typed
            // parameter with no value.
            var bayLocationParameter = bayLocation != null ?
                new ObjectParameter("BayLocation", bayLocation) :
                new ObjectParameter("BayLocation", typeof(string));
    
            var commentParameter = comment != null ?
                new ObjectParameter("Comment", comment) :
                new ObjectParameter("Comment", typeof(string));
    
            // BeginDate and EndDate are built independently. Either may be null, and nothing here
            // checks that the begin date comes before the end date.
            var beginDateParameter = beginDate.HasValue ?
                new ObjectParameter("BeginDate", beginDate) :
                new ObjectParameter("BeginDate", typeof(System.DateTime));
    
            var endDateParameter = endDate.HasValue ?
                new ObjectParameter("EndDate", endDate) :
                new ObjectParameter("EndDate", typeof(System.DateTime));
    
            var beginLoadIDParameter = beginLoadID.HasValue ?
                new ObjectParameter("BeginLoadID", beginLoadID) :
                new ObjectParameter("BeginLoadID", typeof(int));
    
            var endLoadIDParameter = endLoadID.HasValue ?
                new ObjectParameter("EndLoadID", endLoadID) :
                new ObjectParameter("EndLoadID", typeof(int));
    
            // Parameters are passed in argument order. The names "BeginLoadID" and "EndLoadID"
            // must match the import's declared parameters.
            return this.ExecuteFunction<Nullable<int>>("spVehicleLocationInsert", vehicleIDParameter, vehicleEventIDParameter, locationIDParameter, parkZoneIDParameter, bayLocationParameter, commentParameter, beginDateParameter, endDateParameter, beginLoadIDParameter, endLoadIDParameter);
        }
    
        /// <summary>
        /// Takes one transportation-mode key and returns equipment rows typed as
        /// spEquipmentSelectByTransportationMode_Result.
        /// </summary>
        public ObjectResult<spEquipmentSelectByTransportationMode_Result> spEquipmentSelectByTransportationMode(Nullable<int> transportationModeID)
        {
            var transportationModeIDParameter = transportationModeID.HasValue ?
                new ObjectParameter("TransportationModeID", transportationModeID) :
                new ObjectParameter("TransportationModeID", typeof(int));
    
            return this.ExecuteFunction<spEquipmentSelectByTransportationMode_Result>("spEquipmentSelectByTransportationMode", transportationModeIDParameter);
        }
    
        /// <summary>
        /// Sends a vehicle key, twelve survey answers and a user key. Unlike the other inserts it
        /// returns nullable decimals, so a caller expecting an int must convert each element
        /// itself.
        /// </summary>
        public ObjectResult<Nullable<decimal>> spVW3LSurveyInsert(Nullable<int> vehicleID, Nullable<bool> q1VehicleOperable, Nullable<bool> q2AllPartsAttached, Nullable<bool> q3NoCollisionDmg, Nullable<bool> q4EngineRunNormal, Nullable<bool> q5DentsSmallerThanBaseball, Nullable<bool> q6ScratchesSmThan12in, Nullable<bool> q7TiresMatchAndHubcaps, Nullable<bool> q8GlassIntactNoCracks, Nullable<bool> q9InteriorNoStains, Nullable<bool> q10InteriorNoOdors, Nullable<bool> q11NormalWearAndTear, Nullable<bool> q12LikeNewVehicle, Nullable<int> userID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));
    
            // Each of the twelve answers is tri-state: true, false, or null sent as NULL, which
            // lets an unanswered question be told apart from a false one.
            var q1VehicleOperableParameter = q1VehicleOperable.HasValue ?
                new ObjectParameter("Q1VehicleOperable", q1VehicleOperable) :
                new ObjectParameter("Q1VehicleOperable", typeof(bool));
    
            var q2AllPartsAttachedParameter = q2AllPartsAttached.HasValue ?
                new ObjectParameter("Q2AllPartsAttached", q2AllPartsAttached) :
                new ObjectParameter("Q2AllPartsAttached", typeof(bool));
    
            var q3NoCollisionDmgParameter = q3NoCollisionDmg.HasValue ?
                new ObjectParameter("Q3NoCollisionDmg", q3NoCollisionDmg) :
                new ObjectParameter("Q3NoCollisionDmg", typeof(bool));
    
            var q4EngineRunNormalParameter = q4EngineRunNormal.HasValue ?
                new ObjectParameter("Q4EngineRunNormal", q4EngineRunNormal) :
                new ObjectParameter("Q4EngineRunNormal", typeof(bool));
    
            var q5DentsSmallerThanBaseballParameter = q5DentsSmallerThanBaseball.HasValue ?
                new ObjectParameter("Q5DentsSmallerThanBaseball", q5DentsSmallerThanBaseball) :
                new ObjectParameter("Q5DentsSmallerThanBaseball", typeof(bool));
    
            var q6ScratchesSmThan12inParameter = q6ScratchesSmThan12in.HasValue ?
                new ObjectParameter("Q6ScratchesSmThan12in", q6ScratchesSmThan12in) :
                new ObjectParameter("Q6ScratchesSmThan12in", typeof(bool));
    
            var q7TiresMatchAndHubcapsParameter = q7TiresMatchAndHubcaps.HasValue ?
                new ObjectParameter("Q7TiresMatchAndHubcaps", q7TiresMatchAndHubcaps) :
                new ObjectParameter("Q7TiresMatchAndHubcaps", typeof(bool));
    
            var q8GlassIntactNoCracksParameter = q8GlassIntactNoCracks.HasValue ?
                new ObjectParameter("Q8GlassIntactNoCracks", q8GlassIntactNoCracks) :
                new ObjectParameter("Q8GlassIntactNoCracks", typeof(bool));
    
            var q9InteriorNoStainsParameter = q9InteriorNoStains.HasValue ?
                new ObjectParameter("Q9InteriorNoStains", q9InteriorNoStains) :
                new ObjectParameter("Q9InteriorNoStains", typeof(bool));
    
            var q10InteriorNoOdorsParameter = q10InteriorNoOdors.HasValue ?
                new ObjectParameter("Q10InteriorNoOdors", q10InteriorNoOdors) :
                new ObjectParameter("Q10InteriorNoOdors", typeof(bool));
    
            var q11NormalWearAndTearParameter = q11NormalWearAndTear.HasValue ?
                new ObjectParameter("Q11NormalWearAndTear", q11NormalWearAndTear) :
                new ObjectParameter("Q11NormalWearAndTear", typeof(bool));
    
            var q12LikeNewVehicleParameter = q12LikeNewVehicle.HasValue ?
                new ObjectParameter("Q12LikeNewVehicle", q12LikeNewVehicle) :
                new ObjectParameter("Q12LikeNewVehicle", typeof(bool));
    
            // UserID is the last of the fourteen parameters. A null is sent as NULL through an
            // int-typed parameter.
            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));
    
            // All fourteen parameters are passed in the method's argument order: vehicle first,
            // then Q1 through Q12, then user.
            return this.ExecuteFunction<Nullable<decimal>>("spVW3LSurveyInsert", vehicleIDParameter, q1VehicleOperableParameter, q2AllPartsAttachedParameter, q3NoCollisionDmgParameter, q4EngineRunNormalParameter, q5DentsSmallerThanBaseballParameter, q6ScratchesSmThan12inParameter, q7TiresMatchAndHubcapsParameter, q8GlassIntactNoCracksParameter, q9InteriorNoStainsParameter, q10InteriorNoOdorsParameter, q11NormalWearAndTearParameter, q12LikeNewVehicleParameter, userIDParameter);
        }
    
        /// <summary>
        /// Parameterless call that returns rows typed as spEventFetchAll_Result.
        /// </summary>
        public ObjectResult<spEventFetchAll_Result> spEventFetchAll()
        {
            return this.ExecuteFunction<spEventFetchAll_Result>("spEventFetchAll");
        }
    
        /// <summary>
        /// Looks up notification rows by two string codes. Each code is checked for null
        /// separately.
        /// </summary>
        public ObjectResult<spGeneralNotificationFetchByCustomerCodeAlertTypeCode_Result> spGeneralNotificationFetchByCustomerCodeAlertTypeCode(string customerCode, string alertTypeCode)
        {
            var customerCodeParameter = customerCode != null ?
                new ObjectParameter("CustomerCode", customerCode) :
                new ObjectParameter("CustomerCode", typeof(string));
    
            // A null alertTypeCode becomes a string-typed parameter with no value, while
            // customerCode can still carry a value.
            var alertTypeCodeParameter = alertTypeCode != null ?
                new ObjectParameter("AlertTypeCode", alertTypeCode) :
                new ObjectParameter("AlertTypeCode", typeof(string));
    
            return this.ExecuteFunction<spGeneralNotificationFetchByCustomerCodeAlertTypeCode_Result>("spGeneralNotificationFetchByCustomerCodeAlertTypeCode", customerCodeParameter, alertTypeCodeParameter);
        }
    
        /// <summary>
        /// Takes one manufacturer key and returns dealer-code rows typed as
        /// dbo_spLocationDealerCodeOnInventoryFetch_Result.
        /// </summary>
        public ObjectResult<dbo_spLocationDealerCodeOnInventoryFetch_Result> dbo_spLocationDealerCodeOnInventoryFetch(Nullable<int> manufacturerID)
        {
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));
    
            return this.ExecuteFunction<dbo_spLocationDealerCodeOnInventoryFetch_Result>("dbo_spLocationDealerCodeOnInventoryFetch", manufacturerIDParameter);
        }
    
        /// <summary>
        /// Takes five filters (manufacturer, customer, location, dealer code and user) and returns
        /// inventory rows typed as dbo_spLocationCurrentInventoryByDealerCode_Result.
        /// </summary>
        public ObjectResult<dbo_spLocationCurrentInventoryByDealerCode_Result> dbo_spLocationCurrentInventoryByDealerCode(Nullable<int> manufacturerID, Nullable<int> customerID, Nullable<int> locationID, string dealerCode, Nullable<int> userID)
        {
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));
    
            var customerIDParameter = customerID.HasValue ?
                new ObjectParameter("CustomerID", customerID) :
                new ObjectParameter("CustomerID", typeof(int));
    
            var locationIDParameter = locationID.HasValue ?
                new ObjectParameter("LocationID", locationID) :
                new ObjectParameter("LocationID", typeof(int));
    
            // dealerCode is the only string among the five. A null is sent as NULL through a
            // string-typed parameter.
            var dealerCodeParameter = dealerCode != null ?
                new ObjectParameter("DealerCode", dealerCode) :
                new ObjectParameter("DealerCode", typeof(string));
    
            var userIDParameter = userID.HasValue ?
                new ObjectParameter("UserID", userID) :
                new ObjectParameter("UserID", typeof(int));
    
            // Parameters are passed in argument order, and any mix of nulls among them is allowed
            // here.
            return this.ExecuteFunction<dbo_spLocationCurrentInventoryByDealerCode_Result>("dbo_spLocationCurrentInventoryByDealerCode", manufacturerIDParameter, customerIDParameter, locationIDParameter, dealerCodeParameter, userIDParameter);
        }
    
        /// <summary>
        /// Sends a vehicle key and a fleet key to dbo_spVehicleFleetUpdate and returns a sequence
        /// of nullable ints.
        /// </summary>
        public ObjectResult<Nullable<int>> dbo_spVehicleFleetUpdate(Nullable<int> vehicleID, Nullable<int> fleetID)
        {
            var vehicleIDParameter = vehicleID.HasValue ?
                new ObjectParameter("VehicleID", vehicleID) :
                new ObjectParameter("VehicleID", typeof(int));
    
            // A null fleetID is sent as NULL, not as 0, so the procedure receives no fleet value.
            var fleetIDParameter = fleetID.HasValue ?
                new ObjectParameter("FleetID", fleetID) :
                new ObjectParameter("FleetID", typeof(int));
    
            return this.ExecuteFunction<Nullable<int>>("dbo_spVehicleFleetUpdate", vehicleIDParameter, fleetIDParameter);
        }
    
        /// <summary>
        /// Takes one customer-option key and returns rows typed as
        /// dbo_spCustomerOptionSelectByCustomerOptionID_Result.
        /// </summary>
        public ObjectResult<dbo_spCustomerOptionSelectByCustomerOptionID_Result> dbo_spCustomerOptionSelectByCustomerOptionID(Nullable<int> customerOptionID)
        {
            var customerOptionIDParameter = customerOptionID.HasValue ?
                new ObjectParameter("CustomerOptionID", customerOptionID) :
                new ObjectParameter("CustomerOptionID", typeof(int));
    
            return this.ExecuteFunction<dbo_spCustomerOptionSelectByCustomerOptionID_Result>("dbo_spCustomerOptionSelectByCustomerOptionID", customerOptionIDParameter);
        }
    
        /// <summary>
        /// Looks up customer options by an option code together with a manufacturer key. Either one
        /// may be null.
        /// </summary>
        public ObjectResult<dbo_spCustomerOptionSelectByOptionCodeManufacturerID_Result> dbo_spCustomerOptionSelectByOptionCodeManufacturerID(string optionCode, Nullable<int> manufacturerID)
        {
            var optionCodeParameter = optionCode != null ?
                new ObjectParameter("OptionCode", optionCode) :
                new ObjectParameter("OptionCode", typeof(string));
    
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));
    
            return this.ExecuteFunction<dbo_spCustomerOptionSelectByOptionCodeManufacturerID_Result>("dbo_spCustomerOptionSelectByOptionCodeManufacturerID", optionCodeParameter, manufacturerIDParameter);
        }
    
        /// <summary>
        /// Sends a manufacturer key, an option code and a description to
        /// dbo_spCustomerOptionInsert. It takes no option key, unlike the customer and manufacturer
        /// inserts, which take their key from the caller.
        /// </summary>
        public ObjectResult<Nullable<int>> dbo_spCustomerOptionInsert(Nullable<int> manufacturerID, string optionCode, string description)
        {
            var manufacturerIDParameter = manufacturerID.HasValue ?
                new ObjectParameter("ManufacturerID", manufacturerID) :
                new ObjectParameter("ManufacturerID", typeof(int));
    
            var optionCodeParameter = optionCode != null ?
                new ObjectParameter("OptionCode", optionCode) :
                new ObjectParameter("OptionCode", typeof(string));
    
            var descriptionParameter = description != null ?
                new ObjectParameter("Description", description) :
                new ObjectParameter("Description", typeof(string));
    
            // Returns nullable ints. The parameter order is manufacturer, code, then description.
            return this.ExecuteFunction<Nullable<int>>("dbo_spCustomerOptionInsert", manufacturerIDParameter, optionCodeParameter, descriptionParameter);
        }
    
        /// <summary>
        /// Takes the existing CustomerOptionID with a new code and description. It has no
        /// manufacturer argument, so the option's manufacturer is not sent by this call.
        /// </summary>
        public ObjectResult<Nullable<int>> dbo_spCustomerOptionUpdate(Nullable<int> customerOptionID, string optionCode, string description)
        {
            var customerOptionIDParameter = customerOptionID.HasValue ?
                new ObjectParameter("CustomerOptionID", customerOptionID) :
                new ObjectParameter("CustomerOptionID", typeof(int));
    
            var optionCodeParameter = optionCode != null ?
                new ObjectParameter("OptionCode", optionCode) :
                new ObjectParameter("OptionCode", typeof(string));
    
            var descriptionParameter = description != null ?
                new ObjectParameter("Description", description) :
                new ObjectParameter("Description", typeof(string));
    
            // Parameters are passed as key, code, then description. Null strings reach the
            // procedure as NULL, and it decides whether they clear the stored values.
            return this.ExecuteFunction<Nullable<int>>("dbo_spCustomerOptionUpdate", customerOptionIDParameter, optionCodeParameter, descriptionParameter);
        }
    }
}

#pragma warning restore 1591

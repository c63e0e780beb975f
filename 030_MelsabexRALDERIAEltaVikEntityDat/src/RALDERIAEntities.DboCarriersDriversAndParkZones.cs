/*
 * Gives callers of RALDERIAEntities stored-procedure wrappers for several areas: carrier reports
 * and delivery inspections, customer and dealer locations, drivers and their supervisors, vehicle
 * notes and production status, and park zones and their rows. The only shared state is the inner
 * instance in RALDERIA_dbo_Entities_Instance. Every method reaches it through that one member, so
 * replacing it redirects all calls here at once. Results come back as ObjectResult sequences,
 * typed either to generated row classes or to single nullable scalars and strings, and callers
 * read them directly. No method here calls another or requires calls in a particular order.
 */
using System;
using System.Data.Objects;
using System.Transactions;
using Melsabex.RALDERIA.EltaVik.Entity;


namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    public partial class RALDERIAEntities : IDisposable
    {
        /// <summary>
        /// Every method in this class passes its arguments unchanged, and in the same order, to the
        /// same-named method on RALDERIA_dbo_Entities_Instance, and returns that result as is.
        /// Nothing is validated, defaulted or converted here, so a null argument reaches the inner
        /// call as null. Keep each signature matching the inner method, or the forwarding line
        /// stops compiling.
        /// </summary>
        public ObjectResult<spRPTOperationsLocationSummary_Result> spRPTOperationsLocationSummary(int? userID, int? locationTypeID, bool? melsabexOnly, int? customerID)
        {
            // The int? and bool? spellings here are the same types as the Nullable<int> and
            // Nullable<bool> written out in the other signatures, so mixing the two styles changes
            // nothing about what the inner call receives.
            return RALDERIA_dbo_Entities_Instance.spRPTOperationsLocationSummary(userID, locationTypeID, melsabexOnly, customerID);
        }

        /// <summary>
        /// Most of these 43 parameters come in pairs: a Nullable&lt;bool&gt; flag followed by a
        /// string comment for the same check. Neighbouring parameters often share a type, so
        /// swapping two of them in the forwarding call still compiles and sends each value to the
        /// wrong position. After any edit, compare this signature with the inner method position by
        /// position.
        /// </summary>
        public ObjectResult<Nullable<decimal>> spVehicleCarrierDeliveryInspectionInsert(Nullable<int> vehicleID, Nullable<int> loadVehicleID, Nullable<int> carrierID, Nullable<int> createdByUserID, Nullable<System.DateTime> inspectionUserEnteredUTCDate, Nullable<System.DateTime> inspectionCompletedUTCDate, string odometerMileage, string fuelReading, Nullable<bool> burlapRemoved, string burlapRemovedComment, Nullable<bool> bubbleWrapRemoved, string bubbleWrapRemovedComment, Nullable<bool> placardsRemoved, string placardsRemovedComment, Nullable<bool> rubberFMRemoved, string rubberFMRemovedComment, Nullable<bool> paperFMRemoved, string paperFMRemovedComment, Nullable<bool> visibleDamageInterior, string visibleDamageInteriorComment, Nullable<bool> tailLightsTurned, string tailLightsTurnedComment, Nullable<bool> tailLightsPluggedIn, string tailLightsPluggedInComment, Nullable<bool> mudFlapsRemoved, string mudFlapsRemovedComment, Nullable<bool> autoWrapRemoved, string autoWrapRemovedComment, Nullable<bool> lowTorque, string lowTorqueComment, Nullable<bool> veryLowTorque, string veryLowTorqueComment, Nullable<bool> antennaInstalled, string antennaInstalledComment, Nullable<bool> visibleDamageExterior, string visibleDamageExteriorComment, Nullable<bool> torqueAcceptable, string torqueAcceptableComment, string inspectionLocationNotes, Nullable<bool> halfInchBolts, string halfInchBoltsComment, Nullable<bool> threeEighthsBolts, string threeEighthsBoltsComment)
        {
            // The single element is a Nullable<decimal>. A caller that needs an int has to convert
            // it: 1234m becomes 1234 through Convert.ToInt32, a value above Int32.MaxValue throws
            // OverflowException, and a null element must be checked before converting.
            return RALDERIA_dbo_Entities_Instance.spVehicleCarrierDeliveryInspectionInsert(vehicleID, loadVehicleID, carrierID, createdByUserID, inspectionUserEnteredUTCDate, inspectionCompletedUTCDate, odometerMileage, fuelReading, burlapRemoved, burlapRemovedComment, bubbleWrapRemoved, bubbleWrapRemovedComment, placardsRemoved, placardsRemovedComment, rubberFMRemoved, rubberFMRemovedComment, paperFMRemoved, paperFMRemovedComment, visibleDamageInterior, visibleDamageInteriorComment, tailLightsTurned, tailLightsTurnedComment, tailLightsPluggedIn, tailLightsPluggedInComment, mudFlapsRemoved, mudFlapsRemovedComment, autoWrapRemoved, autoWrapRemovedComment, lowTorque, lowTorqueComment, veryLowTorque, veryLowTorqueComment, antennaInstalled, antennaInstalledComment, visibleDamageExterior, visibleDamageExteriorComment, torqueAcceptable, torqueAcceptableComment, inspectionLocationNotes, halfInchBolts, halfInchBoltsComment, threeEighthsBolts, threeEighthsBoltsComment);
        }

        public ObjectResult<Nullable<int>> spVehicleCarrierDeliveryInspectionUpdateECMBatchIDs(Nullable<int> vehicleCarrierDeliveryInspectionID, Nullable<int> exteriorECMBatchID, Nullable<int> interiorECMBatchID)
        {
            // The exterior and interior batch IDs are adjacent Nullable<int> parameters, so
            // exchanging them compiles without a warning; keep exterior before interior to match
            // the inner method.
            return RALDERIA_dbo_Entities_Instance.spVehicleCarrierDeliveryInspectionUpdateECMBatchIDs(vehicleCarrierDeliveryInspectionID, exteriorECMBatchID, interiorECMBatchID);
        }

        public ObjectResult<spCarrierSelectByUserID_Result> spCarrierSelectByUserID(Nullable<int> userID)
        {
            // An ObjectResult can be enumerated only once, and a second pass throws
            // InvalidOperationException. A caller that needs the rows twice, for example to count
            // them and then bind them, should copy them first with ToList.
            return RALDERIA_dbo_Entities_Instance.spCarrierSelectByUserID(userID);
        }

        public ObjectResult<string> spCustomerCarrierFetchCustomerCarrierCodeByCustomerIDCarrierID(Nullable<int> customerID, Nullable<int> carrierID)
        {
            // A string result can hold no element or a null element, and FirstOrDefault returns
            // null in both cases, so a caller cannot tell a missing row from a null code that way.
            return RALDERIA_dbo_Entities_Instance.spCustomerCarrierFetchCustomerCarrierCodeByCustomerIDCarrierID(customerID, carrierID);
        }

        public ObjectResult<Nullable<int>> dbo_spVehicleVesselVoyageXRefSelectVINCountByLoadID(Nullable<int> loadID)
        {
            // The count arrives as a sequence of Nullable<int>, not as a plain int. A caller that
            // needs a number should supply a default, such as FirstOrDefault() ?? 0, for the case
            // where no row or a null row comes back.
            return RALDERIA_dbo_Entities_Instance.dbo_spVehicleVesselVoyageXRefSelectVINCountByLoadID(loadID);
        }

        public ObjectResult<spVehicleNotesFetch_Result> spVehicleNotesFetch(string wholeVIN)
        {
            // The VIN is forwarded exactly as typed, including surrounding spaces or lower-case
            // letters, since nothing on this side trims or upper-cases it.
            return RALDERIA_dbo_Entities_Instance.spVehicleNotesFetch(wholeVIN);
        }

        public ObjectResult<Nullable<int>> spVehicleNotesInsertUpdate(Nullable<int> vehicleID, string noteField1, string noteField2, string noteField3)
        {
            // The three note strings share one type, so their order is held only by position;
            // passing noteField2 where noteField1 belongs still compiles.
            return RALDERIA_dbo_Entities_Instance.spVehicleNotesInsertUpdate(vehicleID, noteField1, noteField2, noteField3);
        }

        public ObjectResult<dbo_spGetCustomerLocationFromCustomerIDRampCodeMelsabexSPLC_Result> dbo_spGetCustomerLocationFromCustomerIDRampCodeMelsabexSPLC(Nullable<int> customerID, string rampCode, string melsabexSPLC)
        {
            // The ramp code and the SPLC are adjacent strings, so keep rampCode before
            // melsabexSPLC; a swapped pair would compile and be forwarded unchanged.
            return RALDERIA_dbo_Entities_Instance.dbo_spGetCustomerLocationFromCustomerIDRampCodeMelsabexSPLC(customerID, rampCode, melsabexSPLC);
        }

        public ObjectResult<spManufacturerSelectAllActiveByManufacturerID_Result> spManufacturerSelectAllActiveByManufacturerID(Nullable<int> manufacturerID, Nullable<bool> showInactive, Nullable<int> userID)
        {
            return RALDERIA_dbo_Entities_Instance.spManufacturerSelectAllActiveByManufacturerID(manufacturerID, showInactive, userID);
        }

        public ObjectResult<Nullable<int>> spLocationDelete(Nullable<int> locationID)
        {
            // ObjectResult implements IDisposable. Wrapping a delete's status result in a using
            // block releases it even when the caller never reads the returned value.
            return RALDERIA_dbo_Entities_Instance.spLocationDelete(locationID);
        }

        public ObjectResult<spRPTVINJourneyReportByCustomerIDByManufactuerIDByRakeID_Result> spRPTVINJourneyReportByCustomerIDByManufactuerIDByRakeID(Nullable<int> customerID, Nullable<int> manufacturerID, Nullable<int> rakeID, Nullable<System.DateTime> departureStartDate, Nullable<System.DateTime> departureEndDate)
        {
            // The departure window is two adjacent Nullable<DateTime> values, start then end.
            // Nothing here checks that the start precedes the end, so a reversed pair reaches the
            // inner call reversed.
            return RALDERIA_dbo_Entities_Instance.spRPTVINJourneyReportByCustomerIDByManufactuerIDByRakeID(customerID, manufacturerID, rakeID, departureStartDate, departureEndDate);
        }

        public ObjectResult<spCustomerManufacturerSelectByCustomerIDByUserID_Result> spCustomerManufacturerSelectByCustomerIDByUserID(Nullable<int> customerID, Nullable<int> userID, Nullable<bool> showActive)
        {
            return RALDERIA_dbo_Entities_Instance.spCustomerManufacturerSelectByCustomerIDByUserID(customerID, userID, showActive);
        }

        public ObjectResult<string> spCustomerOptionDescriptionFetchByManufacturerIDCustomerOption(Nullable<int> manufacturerID, string optionCode)
        {
            return RALDERIA_dbo_Entities_Instance.spCustomerOptionDescriptionFetchByManufacturerIDCustomerOption(manufacturerID, optionCode);
        }

        public ObjectResult<spLocationSearchAllByLocationNameByUserID_Result> spLocationSearchAllByLocationNameByUserID(string locationName, Nullable<bool> like, Nullable<bool> showInactive, Nullable<int> userID)
        {
            // The parameter named like is an ordinary identifier in C#, unlike default further
            // down, so it needs no @ prefix.
            return RALDERIA_dbo_Entities_Instance.spLocationSearchAllByLocationNameByUserID(locationName, like, showInactive, userID);
        }

        public ObjectResult<dbo_spIDMGetCustomerLocationMfgLocIDByMfgID_Result> dbo_spIDMGetCustomerLocationMfgLocIDByMfgID(Nullable<int> manufacturerID, Nullable<int> customerID)
        {
            // This signature takes manufacturerID before customerID, the reverse of several
            // neighbouring methods. Because both are Nullable<int>, a caller who passes them in
            // the more common order still compiles.
            return RALDERIA_dbo_Entities_Instance.dbo_spIDMGetCustomerLocationMfgLocIDByMfgID(manufacturerID, customerID);
        }

        public ObjectResult<Nullable<int>> spVehicleVesselVoyageXrefRemove(Nullable<int> vehicleID, Nullable<int> vesselVoyageID, Nullable<int> vehicleEventID)
        {
            // All three identifiers are Nullable<int>, so the order vehicle, vessel voyage,
            // vehicle event is held only by position.
            return RALDERIA_dbo_Entities_Instance.spVehicleVesselVoyageXrefRemove(vehicleID, vesselVoyageID, vehicleEventID);
        }

        public ObjectResult<string> spCustomerOptionPartNumberFetchByVINOptionCode(string vIN, string optionCode)
        {
            // The parameter is spelled vIN. Callers using named arguments must write vIN: exactly,
            // and renaming it would break them even though this forwarding line would still
            // compile.
            return RALDERIA_dbo_Entities_Instance.spCustomerOptionPartNumberFetchByVINOptionCode(vIN, optionCode);
        }

        public ObjectResult<spLocationCarrierSelectByLocationIDByUserID_Result> spLocationCarrierSelectByLocationIDByUserID(Nullable<int> locationID, Nullable<int> userID, Nullable<bool> showActiveOnly)
        {
            return RALDERIA_dbo_Entities_Instance.spLocationCarrierSelectByLocationIDByUserID(locationID, userID, showActiveOnly);
        }

        public ObjectResult<string> spManufacturerModelFetchVINModelByVIN(string vIN)
        {
            // Model and year come from two separate calls, each with its own ObjectResult, so
            // fetching both for one VIN costs two round trips.
            return RALDERIA_dbo_Entities_Instance.spManufacturerModelFetchVINModelByVIN(vIN);
        }

        public ObjectResult<string> spManufacturerModelFetchVINYearByVIN(string vIN)
        {
            // The year comes back as a string, so a caller needing a number must parse it, and
            // int.TryParse avoids an exception when the element is null or not numeric.
            return RALDERIA_dbo_Entities_Instance.spManufacturerModelFetchVINYearByVIN(vIN);
        }

        public ObjectResult<string> spVehicleCheckCallCurrentCityNameFetchByVehicleEventID(Nullable<int> vehicleEventID)
        {
            return RALDERIA_dbo_Entities_Instance.spVehicleCheckCallCurrentCityNameFetchByVehicleEventID(vehicleEventID);
        }

        public ObjectResult<spCarrierSelectByCarrierIDByUserID_Result> spCarrierSelectByCarrierIDByUserID(Nullable<int> carrierID, Nullable<int> userID)
        {
            return RALDERIA_dbo_Entities_Instance.spCarrierSelectByCarrierIDByUserID(carrierID, userID);
        }

        public ObjectResult<spCarrierSelectByUserIDComboItemByFilter_Result> spCarrierSelectByUserIDComboItemByFilter(Nullable<int> userID, string filter, Nullable<int> startIndex, Nullable<int> endIndex)
        {
            // startIndex and endIndex are forwarded without checking their order or range. For
            // example, startIndex 20 with endIndex 10 reaches the inner call as 20 and 10, and
            // whatever the procedure does with that pair is what the caller gets.
            return RALDERIA_dbo_Entities_Instance.spCarrierSelectByUserIDComboItemByFilter(userID, filter, startIndex, endIndex);
        }

        public ObjectResult<spLocationCarrierSelectByCarrierLocationID_Result> spLocationCarrierSelectByCarrierLocationID(Nullable<int> carrierLocationID)
        {
            return RALDERIA_dbo_Entities_Instance.spLocationCarrierSelectByCarrierLocationID(carrierLocationID);
        }

        public ObjectResult<spCalvodexStorageBillingDataSelect_Result> spCalvodexStorageBillingDataSelect(Nullable<System.DateTime> startWorkDate, Nullable<System.DateTime> lastWorkDate, Nullable<int> customerID, Nullable<decimal> rate)
        {
            // The rate is a Nullable<decimal> passed through as given. A rate of 12.505m stays
            // 12.505m here, because no rounding or scaling happens on this side.
            return RALDERIA_dbo_Entities_Instance.spCalvodexStorageBillingDataSelect(startWorkDate, lastWorkDate, customerID, rate);
        }

        public ObjectResult<string> spGlobalSystemOptionFetchBySystemOptionName(string systemOptionName)
        {
            return RALDERIA_dbo_Entities_Instance.spGlobalSystemOptionFetchBySystemOptionName(systemOptionName);
        }

        public ObjectResult<Nullable<int>> spGlobalSystemOptionUpdateValueBySystemOptionName(string systemOptionName, string value)
        {
            // The option name and its new value are both strings, so keep systemOptionName first;
            // swapped arguments would compile and be forwarded as given.
            return RALDERIA_dbo_Entities_Instance.spGlobalSystemOptionUpdateValueBySystemOptionName(systemOptionName, value);
        }

        public ObjectResult<Nullable<int>> spLoadVehicleDeleteVINFromLoad(Nullable<int> loadID, Nullable<int> vehicleID)
        {
            // loadID and vehicleID are adjacent Nullable<int> parameters, the same pair that
            // spLoadVehicleIDByLoadIDVehicleIDFetch takes, and their order is held only by
            // position.
            return RALDERIA_dbo_Entities_Instance.spLoadVehicleDeleteVINFromLoad(loadID, vehicleID);
        }

        public ObjectResult<dbo_spEDIExport127Select_Result> dbo_spEDIExport127Select()
        {
            // With no parameters, what comes back depends only on the data the procedure reads.
            return RALDERIA_dbo_Entities_Instance.dbo_spEDIExport127Select();
        }

        public ObjectResult<spVesselVoyageSelectVinsToBeClosed_Result> spVesselVoyageSelectVinsToBeClosed(Nullable<int> vesselVoyageId)
        {
            // The parameter is spelled vesselVoyageId, with a lower-case d unlike the other ID
            // parameters, and named-argument callers must use that exact spelling.
            return RALDERIA_dbo_Entities_Instance.spVesselVoyageSelectVinsToBeClosed(vesselVoyageId);
        }

        public ObjectResult<Nullable<int>> spLoadVehicleIDByLoadIDVehicleIDFetch(Nullable<int> loadID, Nullable<int> vehicleID)
        {
            return RALDERIA_dbo_Entities_Instance.spLoadVehicleIDByLoadIDVehicleIDFetch(loadID, vehicleID);
        }

        public ObjectResult<dbo_spRouteCodeSelectByLoadID_Result> dbo_spRouteCodeSelectByLoadID(Nullable<int> loadID)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spRouteCodeSelectByLoadID(loadID);
        }

        public ObjectResult<dbo_spVehicleProductionStatusSelectCurrent_Result> dbo_spVehicleProductionStatusSelectCurrent(Nullable<int> vehicleID)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spVehicleProductionStatusSelectCurrent(vehicleID);
        }

        public ObjectResult<Nullable<int>> dbo_spProductionStatusSelectID(Nullable<int> manufacturerID, string productionStatusCode)
        {
            // The lookup takes a numeric manufacturer ID and a string status code and yields a
            // Nullable<int>, so a code with no match is seen by callers as an empty sequence or a
            // null element rather than an exception from this method.
            return RALDERIA_dbo_Entities_Instance.dbo_spProductionStatusSelectID(manufacturerID, productionStatusCode);
        }

        public ObjectResult<Nullable<int>> dbo_spVehicleProductionStatusInsertEF(Nullable<int> vehicleID, Nullable<int> vehicleEventID, Nullable<int> productionStatusID, Nullable<System.DateTime> productionStatusDate)
        {
            // The vehicle, vehicle event and production status IDs are three adjacent
            // Nullable<int> parameters, so the date is the only one the compiler would catch if
            // misplaced.
            return RALDERIA_dbo_Entities_Instance.dbo_spVehicleProductionStatusInsertEF(vehicleID, vehicleEventID, productionStatusID, productionStatusDate);
        }

        public ObjectResult<dbo_spVehicleIXMEFENSelectByVehicleID_Result> dbo_spVehicleIXMEFENSelectByVehicleID(Nullable<int> vehicleID)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spVehicleIXMEFENSelectByVehicleID(vehicleID);
        }
                
        public ObjectResult<string> spCustomerLocationSPLCGetByLocationIDCustomerID(Nullable<int> locationID, Nullable<int> customerID)
        {
            // This method takes locationID before customerID, while spCustomerLocationInsert below
            // takes customerID first; both are Nullable<int>, so confusing the two orders
            // compiles.
            return RALDERIA_dbo_Entities_Instance.spCustomerLocationSPLCGetByLocationIDCustomerID(locationID, customerID);
        }

        public ObjectResult<spDriverRegistrationFetchActiveByLocationID_Result> spDriverRegistrationFetchActiveByLocationID(Nullable<int> locationID)
        {
            return RALDERIA_dbo_Entities_Instance.spDriverRegistrationFetchActiveByLocationID(locationID);
        }


        public ObjectResult<spDriverRegistrationInsert_Result> spDriverRegistrationInsert(string driverCode, string firstName, string lastName, Nullable<bool> isSupervisor, Nullable<int> locationID, Nullable<int> userID)
        {
            // driverCode, firstName and lastName are three adjacent strings, so a mix-up such as
            // first and last name swapped compiles and is forwarded as given.
            return RALDERIA_dbo_Entities_Instance.spDriverRegistrationInsert(driverCode, firstName, lastName, isSupervisor, locationID, userID);
        }
                
        public ObjectResult<Nullable<int>> spDriverRegistrationUpdateByID(Nullable<int> driverID, string firstName, string lastName, Nullable<bool> isSupervisor, Nullable<bool> active, Nullable<System.DateTime> endEffectiveDate, Nullable<int> endEffectiveUserID, Nullable<int> userID)
        {
            // endEffectiveUserID and userID are neighbouring Nullable<int> values; keep the
            // end-effective user before the acting user, since the compiler cannot tell them
            // apart.
            return RALDERIA_dbo_Entities_Instance.spDriverRegistrationUpdateByID(driverID, firstName, lastName, isSupervisor, active, endEffectiveDate, endEffectiveUserID, userID);
        }

        public ObjectResult<Nullable<decimal>> spDriverSupervisorXRefInsert(Nullable<int> supervisorUserID, Nullable<int> driverID)
        {
            // The insert yields a Nullable<decimal>, and supervisorUserID comes before driverID;
            // both are Nullable<int>, so only position keeps them apart.
            return RALDERIA_dbo_Entities_Instance.spDriverSupervisorXRefInsert(supervisorUserID, driverID);
        }

        public ObjectResult<Nullable<int>> spDriverRegistrationDisableByID(Nullable<int> driverID, Nullable<int> endEffectiveUserID)
        {
            return RALDERIA_dbo_Entities_Instance.spDriverRegistrationDisableByID(driverID, endEffectiveUserID);
        }

        public ObjectResult<spDriverFetchByID_Result> spDriverFetchByID(Nullable<int> driverID)
        {
            return RALDERIA_dbo_Entities_Instance.spDriverFetchByID(driverID);
        }
                
        public ObjectResult<spDriverRegistrationFetchActiveSupervisorsByLocationID_Result> spDriverRegistrationFetchActiveSupervisorsByLocationID(Nullable<int> locationID)
        {
            return RALDERIA_dbo_Entities_Instance.spDriverRegistrationFetchActiveSupervisorsByLocationID(locationID);
        }
                
        public ObjectResult<Nullable<int>> spDriverSupervisorXRefDeleteByID(Nullable<int> driverSupervisorXRefID)
        {
            // Removal here goes by the cross-reference row's own ID, so a caller holding only a
            // supervisor and driver pair first needs one of the two fetch methods below to find
            // that ID.
            return RALDERIA_dbo_Entities_Instance.spDriverSupervisorXRefDeleteByID(driverSupervisorXRefID);
        }

        public ObjectResult<spDriverSupervisorXRefFetchDriversBySupervisorUserID_Result> spDriverSupervisorXRefFetchDriversBySupervisorUserID(Nullable<int> supervisorUserID)
        {
            return RALDERIA_dbo_Entities_Instance.spDriverSupervisorXRefFetchDriversBySupervisorUserID(supervisorUserID);
        }

        public ObjectResult<spDriverSupervisorXRefFetchSupervisorsByDriverID_Result> spDriverSupervisorXRefFetchSupervisorsByDriverID(Nullable<int> driverID)
        {
            // This lookup and the one above read the same link in opposite directions, one keyed
            // by supervisor user and one by driver.
            return RALDERIA_dbo_Entities_Instance.spDriverSupervisorXRefFetchSupervisorsByDriverID(driverID);
        }
                
        public ObjectResult<spVehicleWorkOrderItemFetchByVehicleID_Result> spVehicleWorkOrderItemFetchByVehicleID(Nullable<int> vehicleID, Nullable<int> customerID)
        {
            return RALDERIA_dbo_Entities_Instance.spVehicleWorkOrderItemFetchByVehicleID(vehicleID, customerID);
        }

        public ObjectResult<spClaimSubrogationSelect_Result> spClaimSubrogationSelect()
        {
            // Takes no arguments, so every call forwards the same empty request.
            return RALDERIA_dbo_Entities_Instance.spClaimSubrogationSelect();
        }

        public ObjectResult<spVehicleEventSelectByVehicleIDLocationIDAndEventID_Result> spVehicleEventSelectByVehicleIDLocationIDAndEventID(Nullable<int> vehicleID, Nullable<int> locationID, Nullable<int> eventID)
        {
            // The vehicle, location and event IDs are all Nullable<int>, so the order is held only
            // by position.
            return RALDERIA_dbo_Entities_Instance.spVehicleEventSelectByVehicleIDLocationIDAndEventID(vehicleID, locationID, eventID);
        }

        public ObjectResult<spParkZoneFetch_Result> spParkZoneFetch(Nullable<int> parkZoneID)
        {
            return RALDERIA_dbo_Entities_Instance.spParkZoneFetch(parkZoneID);
        }

        public ObjectResult<spParkZoneFetchAllByLocationID_Result> spParkZoneFetchAllByLocationID(Nullable<int> locationID)
        {
            return RALDERIA_dbo_Entities_Instance.spParkZoneFetchAllByLocationID(locationID);
        }

        public ObjectResult<spParkZoneFetchAnyByLocationID_Result> spParkZoneFetchAnyByLocationID(Nullable<int> locationID)
        {
            return RALDERIA_dbo_Entities_Instance.spParkZoneFetchAnyByLocationID(locationID);
        }

        public ObjectResult<spParkZoneFetchByPrebayRuleID_Result> spParkZoneFetchByPrebayRuleID(Nullable<int> preBayRuleID)
        {
            return RALDERIA_dbo_Entities_Instance.spParkZoneFetchByPrebayRuleID(preBayRuleID);
        }
                
        public ObjectResult<spZoneFetch_Result> spZoneFetch()
        {
            return RALDERIA_dbo_Entities_Instance.spZoneFetch();
        }

        public ObjectResult<spZoneFetchAll_Result> spZoneFetchAll()
        {
            // spZoneFetch and spZoneFetchAll return distinct generated row types, so rows from one
            // cannot be assigned to the other's type even where their columns match.
            return RALDERIA_dbo_Entities_Instance.spZoneFetchAll();
        }

        public ObjectResult<Nullable<int>> spLoadFetchTransportationModeIDByLoadID(Nullable<int> loadID)
        {
            return RALDERIA_dbo_Entities_Instance.spLoadFetchTransportationModeIDByLoadID(loadID);
        }

        public ObjectResult<Nullable<decimal>> spParkZoneInsert(Nullable<int> locationID, Nullable<int> zoneID, string description)
        {
            // The new park zone comes back as a Nullable<decimal>, so the same conversion care
            // applies as for the other decimal-returning inserts.
            return RALDERIA_dbo_Entities_Instance.spParkZoneInsert(locationID, zoneID, description);
        }

        public ObjectResult<spParkZoneInsertByLocationID_Result> spParkZoneInsertByLocationID(Nullable<int> locationID)
        {
            return RALDERIA_dbo_Entities_Instance.spParkZoneInsertByLocationID(locationID);
        }

        public ObjectResult<Nullable<int>> spParkZoneDeleteByID(Nullable<int> parkZoneID)
        {
            return RALDERIA_dbo_Entities_Instance.spParkZoneDeleteByID(parkZoneID);
        }

        public ObjectResult<Nullable<decimal>> spZoneInsert(string zoneName, string parkZone, string description, Nullable<bool> @default)
        {
            // The last parameter is escaped as @default because default is a C# keyword, and a
            // caller using a named argument must also write @default:.
            return RALDERIA_dbo_Entities_Instance.spZoneInsert(zoneName, parkZone, description, @default);
        }
                
        public ObjectResult<spLocationDealerManufacturerFetchByLocationAndManufacturer_Result> spLocationDealerManufacturerFetchByLocationAndManufacturer(Nullable<int> locationID, Nullable<int> manufacturerID)
        {
            return RALDERIA_dbo_Entities_Instance.spLocationDealerManufacturerFetchByLocationAndManufacturer(locationID, manufacturerID);
        }

        public ObjectResult<spLocationDealerManufacturerFetchByLocation_Result> spLocationDealerManufacturerFetchByLocation(Nullable<int> locationID)
        {
            return RALDERIA_dbo_Entities_Instance.spLocationDealerManufacturerFetchByLocation(locationID);
        }

        public ObjectResult<Nullable<int>> spLocationDealerManufacturerDelete(Nullable<int> dealerManufacturerID)
        {
            // The delete is keyed by the dealer-manufacturer row ID, not by the location and
            // manufacturer pair the fetch methods above take.
            return RALDERIA_dbo_Entities_Instance.spLocationDealerManufacturerDelete(dealerManufacturerID);
        }

        public ObjectResult<Nullable<int>> spCustomerLocationDelete(Nullable<int> customerLocationID)
        {
            return RALDERIA_dbo_Entities_Instance.spCustomerLocationDelete(customerLocationID);
        }

        public ObjectResult<Nullable<decimal>> spCustomerLocationInsert(Nullable<int> customerID, Nullable<int> locationID, string customerLocationCode, string customerSPLC, string customerLocationCode2, string rampCode, Nullable<bool> autoYardArrive)
        {
            // customerLocationCode, customerSPLC, customerLocationCode2 and rampCode are four
            // adjacent strings, so positional mistakes among them compile silently.
            return RALDERIA_dbo_Entities_Instance.spCustomerLocationInsert(customerID, locationID, customerLocationCode, customerSPLC, customerLocationCode2, rampCode, autoYardArrive);
        }

        public ObjectResult<Nullable<int>> spCustomerLocationUpdate(Nullable<int> customerLocationID, string customerLocationCode, string customerSPLC, string customerLocationCode2, string rampCode, Nullable<bool> autoYardArrive, Nullable<bool> clearCustoms, string clearCustomsType)
        {
            // The insert above takes no customs fields, so setting clearCustoms or
            // clearCustomsType through these methods needs a follow-up call to this update.
            return RALDERIA_dbo_Entities_Instance.spCustomerLocationUpdate(customerLocationID, customerLocationCode, customerSPLC, customerLocationCode2, rampCode, autoYardArrive, clearCustoms, clearCustomsType);
        }
                
        public ObjectResult<spCustomerLocationFetchByID_Result> spCustomerLocationFetchByID(Nullable<int> customerLocationID)
        {
            return RALDERIA_dbo_Entities_Instance.spCustomerLocationFetchByID(customerLocationID);
        }
                
        public ObjectResult<spLocationSelectByLocationName_Result> spLocationSelectByLocationName(string locationName)
        {
            return RALDERIA_dbo_Entities_Instance.spLocationSelectByLocationName(locationName);
        }
                
        public ObjectResult<spLocationSelectByLocationCode_Result> spLocationSelectByLocationCode(string locationCode)
        {
            // Lookup by code and lookup by name above are separate procedures with separate result
            // types, so a caller must pick the one matching the string it holds.
            return RALDERIA_dbo_Entities_Instance.spLocationSelectByLocationCode(locationCode);
        }

        public ObjectResult<Nullable<int>> dbo_spLoadSelectForRail(Nullable<int> customerID, Nullable<int> transportationModeID, string transportationName1, string billOfLading, Nullable<int> originLocationID, Nullable<int> destinationLocationID, Nullable<System.DateTime> departureDate, Nullable<int> dateThreshold)
        {
            // Origin and destination are adjacent Nullable<int> values, and transportationName1
            // and billOfLading are adjacent strings. A swap within either pair compiles, and
            // dateThreshold is forwarded as given with no unit applied here.
            return RALDERIA_dbo_Entities_Instance.dbo_spLoadSelectForRail(customerID, transportationModeID, transportationName1, billOfLading, originLocationID, destinationLocationID, departureDate, dateThreshold);
        }

        public ObjectResult<Nullable<int>> dbo_spLoadVehicleSelectByCarrierIDVehicleID(Nullable<int> carrierID, Nullable<int> vehicleID)
        {
            return RALDERIA_dbo_Entities_Instance.dbo_spLoadVehicleSelectByCarrierIDVehicleID(carrierID, vehicleID);
        }

        public ObjectResult<spPrebayLocationSelectByCustomerIDUserPrivilege_Result> spPrebayLocationSelectByCustomerIDUserPrivilege(Nullable<int> userID, Nullable<int> customerID)
        {
            // userID comes before customerID here, and both are Nullable<int>, so the order is
            // held only by position.
            return RALDERIA_dbo_Entities_Instance.spPrebayLocationSelectByCustomerIDUserPrivilege(userID, customerID);
        }
                
        public ObjectResult<spParkZoneRowFetchByLocationID_Result> spParkZoneRowFetchByLocationID(Nullable<int> locationID)
        {
            return RALDERIA_dbo_Entities_Instance.spParkZoneRowFetchByLocationID(locationID);
        }

        public ObjectResult<spParkZoneRowFetchByLocationIDRow_Result> spParkZoneRowFetchByLocationIDRow(Nullable<int> locationID, string row)
        {
            // The row is a string, not a number, so a value such as "07" is forwarded with its
            // leading zero intact.
            return RALDERIA_dbo_Entities_Instance.spParkZoneRowFetchByLocationIDRow(locationID, row);
        }

        public ObjectResult<spParkZoneRowFetchByParkZoneID_Result> spParkZoneRowFetchByParkZoneID(Nullable<int> parkZoneID)
        {
            return RALDERIA_dbo_Entities_Instance.spParkZoneRowFetchByParkZoneID(parkZoneID);
        }
                
        public ObjectResult<spParkZoneRowFetchByParkZoneRowIDsParkZone_Result> spParkZoneRowFetchByParkZoneRowIDsParkZone(Nullable<int> parkZoneRowID)
        {
            // The argument is a single park zone row ID. The result type is distinct from the
            // other row-fetch methods, so code built for one of them cannot consume these rows
            // unchanged.
            return RALDERIA_dbo_Entities_Instance.spParkZoneRowFetchByParkZoneRowIDsParkZone(parkZoneRowID);
        }

        public ObjectResult<spParkZoneRowFetchByPrebayRuleGroupID_Result> spParkZoneRowFetchByPrebayRuleGroupID(Nullable<int> prebayRuleGroupID)
        {
            // Like every method here, this one runs nothing until called and keeps no state
            // between calls beyond the shared inner instance.
            return RALDERIA_dbo_Entities_Instance.spParkZoneRowFetchByPrebayRuleGroupID(prebayRuleGroupID);
        }
    }
}

#pragma warning disable 1591

namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    #region Contexts
    
    public partial class RALDERIAEntities : global::System.IDisposable
    {
        /// <summary>
        /// Each method here only forwards to one of two contexts and returns its result unchanged.
        /// The tdm_ calls and the unprefixed sp calls go to RALDERIA_TdM_Entities_Instance, and the
        /// tmp_ location calls go to RALDERIA_tmp_Entities_Instance. A new procedure must be routed
        /// to the context that defines it, or it will not compile.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.tdm_spVehicleRouteGetUnsent_Result> tdm_spVehicleRouteGetUnsent()
        {
            // The ObjectResult handed back can be read only once, and a second enumeration throws.
            // A caller that needs the rows more than once should copy them into a list first.
            return RALDERIA_TdM_Entities_Instance.tdm_spVehicleRouteGetUnsent();
        }

        /// <summary>
        /// Every parameter is Nullable, so a null vehicleID, routeID, vehicleEventID or active
        /// reaches the inner call as is. Nothing here checks that any key is present before the
        /// call.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> tdm_spVehicleRouteInsert(global::System.Nullable<int> vehicleID, global::System.Nullable<int> routeID, global::System.Nullable<int> vehicleEventID, global::System.Nullable<bool> active)
        {
            // The result is a sequence of nullable ints, not a single int. A caller that wants one
            // number has to handle both an empty sequence and a null first element.
            return RALDERIA_TdM_Entities_Instance.tdm_spVehicleRouteInsert(vehicleID, routeID, vehicleEventID, active);
        }

        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.tdm_spRouteSelectByOriginIDandDealerLocation_Result> tdm_spRouteSelectByOriginIDandDealerLocation(global::System.Nullable<int> originID, global::System.Nullable<int> dealerLocation)
        {
            // originID and dealerLocation are both nullable ints. Passing them in the wrong order
            // still compiles, so the order here is the only safeguard.
            return RALDERIA_TdM_Entities_Instance.tdm_spRouteSelectByOriginIDandDealerLocation(originID, dealerLocation);
        }

        public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> tdm_spRouteIDSelectByOriginIDandDealerID(global::System.Nullable<int> originID, global::System.Nullable<int> dealerID)
        {
            // Unlike the procedure above, this one takes dealerID rather than dealerLocation. It
            // yields only nullable route IDs instead of result rows.
            return RALDERIA_TdM_Entities_Instance.tdm_spRouteIDSelectByOriginIDandDealerID(originID, dealerID);
        }

        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spVehicleRouteFetchByVINList_Result> spVehicleRouteFetchByVINList(global::System.String vinList, global::System.String uRNList)
        {
            // vinList and uRNList travel as two single strings. This wrapper neither splits nor
            // validates them, so whatever format they need is left to the caller to supply.
            return RALDERIA_TdM_Entities_Instance.spVehicleRouteFetchByVINList(vinList, uRNList);
        }

        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spRoutesAvailableChangeByVehicleId_Result> spRoutesAvailableChangeByVehicleId(global::System.Nullable<int> vehicleId)
        {
            return RALDERIA_TdM_Entities_Instance.spRoutesAvailableChangeByVehicleId(vehicleId);
        }

        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spVehicleRouteFindOrphans_Result> tdm_spVehicleRouteFindOrphans()
        {
            // The method carries the tdm_ prefix, but its row type is
            // spVehicleRouteFindOrphans_Result without that prefix. A search for tdm_-prefixed
            // result types will not find it.
            return RALDERIA_TdM_Entities_Instance.tdm_spVehicleRouteFindOrphans();
        }

        public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> tdm_spVehicleRouteDeactivateByVehicleRouteID(global::System.Nullable<int> vehicleRouteID)
        {
            // This deactivates by vehicleRouteID, while tdm_spVehicleRouteDeactivateByVehicleID
            // further down takes a vehicleID. Both accept Nullable<int>, so passing the wrong kind
            // of ID to either one compiles without complaint.
            return RALDERIA_TdM_Entities_Instance.tdm_spVehicleRouteDeactivateByVehicleRouteID(vehicleRouteID);
        }

        /// <summary>
        /// This goes to the same context as the other route writes, so a route change and a
        /// deactivation both use RALDERIA_TdM_Entities_Instance. Any transaction that spans them must
        /// be opened on that context's connection.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> spVehicleRouteChangeRoute(global::System.Nullable<int> vehicleId, global::System.Nullable<int> routeId, global::System.Nullable<int> vehicleEventId)
        {
            // The arguments run vehicleId, routeId, vehicleEventId, the same order as the first
            // three arguments of tdm_spVehicleRouteInsert, but there is no active flag.
            return RALDERIA_TdM_Entities_Instance.spVehicleRouteChangeRoute(vehicleId, routeId, vehicleEventId);
        }

        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spVehicleRouteFetchRouteForBulkUpdate_Result> spVehicleRouteFetchRouteForBulkUpdate(global::System.String vIN, global::System.Nullable<int> firstLegTransModeId, global::System.Nullable<int> distTransModeId)
        {
            // vIN is a string and the two transport-mode IDs are nullable ints. A null mode ID is
            // forwarded rather than replaced with a default.
            return RALDERIA_TdM_Entities_Instance.spVehicleRouteFetchRouteForBulkUpdate(vIN, firstLegTransModeId, distTransModeId);
        }

        public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> tdm_spVehicleInventoryInsert(global::System.Nullable<int> vehicleID, global::System.String unitID, global::System.String uRN, global::System.String sON, global::System.Nullable<decimal> pricing, global::System.String distributorCode, global::System.String katashiki, global::System.String category, global::System.String status)
        {
            // Nine positional arguments, most of them strings: unitID, uRN, sON, distributorCode,
            // katashiki, category and status. Swapping any two strings still compiles. pricing is
            // the only decimal.
            return RALDERIA_TdM_Entities_Instance.tdm_spVehicleInventoryInsert(vehicleID, unitID, uRN, sON, pricing, distributorCode, katashiki, category, status);
        }

        public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> tdm_spVehicleInventoryVehicleIDFetchByURN(global::System.String uRN)
        {
            // The result is a sequence of nullable ints. An unknown uRN can therefore show up as
            // an empty sequence or as a null element, and callers should check for both.
            return RALDERIA_TdM_Entities_Instance.tdm_spVehicleInventoryVehicleIDFetchByURN(uRN);
        }

        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.tdm_spFetchUnstagedVINLevelRouteDetail_Result> tdm_spFetchUnstagedVINLevelRouteDetail()
        {
            return RALDERIA_TdM_Entities_Instance.tdm_spFetchUnstagedVINLevelRouteDetail();
        }

        public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> tdm_spVINLevelRouteDetailUpdateEDISent(global::System.Nullable<global::System.DateTime> date, global::System.Nullable<int> vehicleRouteID)
        {
            // date is forwarded as given, and this wrapper does not fill in the current time. A
            // null date reaches the inner call as null.
            return RALDERIA_TdM_Entities_Instance.tdm_spVINLevelRouteDetailUpdateEDISent(date, vehicleRouteID);
        }

        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.tdm_spVehicleInventorySelectMissingInvoiceRail_Result> tdm_spVehicleInventorySelectMissingInvoiceRail()
        {
            return RALDERIA_TdM_Entities_Instance.tdm_spVehicleInventorySelectMissingInvoiceRail();
        }

        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spVehicleInventoryFetchByURN_Result> spVehicleInventoryFetchByURN(global::System.String uRN)
        {
            return RALDERIA_TdM_Entities_Instance.spVehicleInventoryFetchByURN(uRN);
        }

        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.tdm_spVehiclePrimaryRouteFetchByVehicleID_Result> tdm_spVehiclePrimaryRouteFetchByVehicleID(global::System.Nullable<int> vehicleID)
        {
            return RALDERIA_TdM_Entities_Instance.tdm_spVehiclePrimaryRouteFetchByVehicleID(vehicleID);
        }

        public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> tdm_spInvoiceInsert(global::System.Nullable<int> loadID, global::System.Nullable<int> vesselVoyageID, global::System.Nullable<int> invoiceNumber, global::System.Nullable<global::System.DateTime> invoiceDate)
        {
            // invoiceNumber is a nullable int supplied by the caller. Nothing in this class links
            // it to the value read from tdm_spInvoiceSelectNextInvoiceNumber.
            return RALDERIA_TdM_Entities_Instance.tdm_spInvoiceInsert(loadID, vesselVoyageID, invoiceNumber, invoiceDate);
        }

        public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> tdm_spInvoiceSelectNextInvoiceNumber()
        {
            // This call and tdm_spInvoiceInsert are independent, and no state is shared between
            // them here. Any guarantee that a number read here is still unused at insert time has
            // to come from the caller or the database.
            return RALDERIA_TdM_Entities_Instance.tdm_spInvoiceSelectNextInvoiceNumber();
        }

        public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> tdm_spInvoiceVehicleInsert(global::System.Nullable<int> invoiceID, global::System.Nullable<int> vehicleInventoryID, global::System.Nullable<int> vehicleID)
        {
            // invoiceID, vehicleInventoryID and vehicleID are three nullable ints in a row, so
            // their order is not checked by the compiler.
            return RALDERIA_TdM_Entities_Instance.tdm_spInvoiceVehicleInsert(invoiceID, vehicleInventoryID, vehicleID);
        }

        public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> tdm_spInvoiceSelectVehicleCount(global::System.Nullable<int> invoiceID)
        {
            // The count comes back as a sequence of nullable ints. A caller that expects one value
            // must read the first element and handle null.
            return RALDERIA_TdM_Entities_Instance.tdm_spInvoiceSelectVehicleCount(invoiceID);
        }

        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.tdm_spInvoiceSelectUnsentRail_Result> tdm_spInvoiceSelectUnsentRail()
        {
            return RALDERIA_TdM_Entities_Instance.tdm_spInvoiceSelectUnsentRail();
        }

        public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> tdm_spInvoiceUpdateReleaseEDI(global::System.Nullable<int> invoiceID)
        {
            return RALDERIA_TdM_Entities_Instance.tdm_spInvoiceUpdateReleaseEDI(invoiceID);
        }

        public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> tdm_spInvoiceSelectUnsentByLoadID(global::System.Nullable<int> loadID)
        {
            // Although named as a select, this yields only nullable ints, not invoice rows. The
            // same holds for the vessel-voyage variant below.
            return RALDERIA_TdM_Entities_Instance.tdm_spInvoiceSelectUnsentByLoadID(loadID);
        }

        public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> tdm_spInvoiceSelectUnsentByVesselVoyageID(global::System.Nullable<int> vesselVoyageID)
        {
            return RALDERIA_TdM_Entities_Instance.tdm_spInvoiceSelectUnsentByVesselVoyageID(vesselVoyageID);
        }

        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.tdm_spInvoiceSelectUnsentRailReadyForExport_Result> tdm_spInvoiceSelectUnsentRailReadyForExport()
        {
            return RALDERIA_TdM_Entities_Instance.tdm_spInvoiceSelectUnsentRailReadyForExport();
        }

        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.tdm_spVehicleInventorySelectMissingInvoiceVessel_Result> tdm_spVehicleInventorySelectMissingInvoiceVessel()
        {
            return RALDERIA_TdM_Entities_Instance.tdm_spVehicleInventorySelectMissingInvoiceVessel();
        }

        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.tdm_spInvoiceSelectUnsentVessel_Result> tdm_spInvoiceSelectUnsentVessel()
        {
            return RALDERIA_TdM_Entities_Instance.tdm_spInvoiceSelectUnsentVessel();
        }

        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.tdm_spInvoiceSelectUnsentVesselReadyForExport_Result> tdm_spInvoiceSelectUnsentVesselReadyForExport()
        {
            return RALDERIA_TdM_Entities_Instance.tdm_spInvoiceSelectUnsentVesselReadyForExport();
        }

        /// <summary>
        /// This and tdm_spInvoiceUpdateReleaseEDI both take just an invoiceID and return nullable
        /// ints. Nothing here enforces any order between the two calls.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> tdm_spInvoiceUpdateEDIDateSent(global::System.Nullable<int> invoiceID)
        {
            return RALDERIA_TdM_Entities_Instance.tdm_spInvoiceUpdateEDIDateSent(invoiceID);
        }

        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.tdm_spVehicleInventorySelectByURN_Result> tdm_spVehicleInventorySelectByURN(global::System.String uRN)
        {
            return RALDERIA_TdM_Entities_Instance.tdm_spVehicleInventorySelectByURN(uRN);
        }

        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.tdm_spVehicleInventorySelectByVehicleID_Result> tdm_spVehicleInventorySelectByVehicleID(global::System.Nullable<int> vehicleID)
        {
            return RALDERIA_TdM_Entities_Instance.tdm_spVehicleInventorySelectByVehicleID(vehicleID);
        }

        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.spVehicleInventoryFetchByVIN_Result> spVehicleInventoryFetchByVIN(global::System.String vIN)
        {
            // Inventory can be fetched by VIN here, by uRN through spVehicleInventoryFetchByURN,
            // or by vehicleID through tdm_spVehicleInventorySelectByVehicleID. Each returns its
            // own result type.
            return RALDERIA_TdM_Entities_Instance.spVehicleInventoryFetchByVIN(vIN);
        }

        public global::System.Data.Objects.ObjectResult<global::System.Nullable<bool>> tdm_spVehicleRouteFetchIsNewRouteByVehicleIDRouteID(global::System.Nullable<int> vehicleID, global::System.Nullable<int> routeID)
        {
            // The answer is a nullable bool inside a sequence. A null or missing element is not
            // the same as false, and callers must decide how to treat it.
            return RALDERIA_TdM_Entities_Instance.tdm_spVehicleRouteFetchIsNewRouteByVehicleIDRouteID(vehicleID, routeID);
        }

        public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> tdm_spVehiclePedimentoInsert(global::System.Nullable<int> loadVehicleID, global::System.Nullable<int> vehicleVesselVoyageXRefID, global::System.Nullable<int> vehicleID, global::System.Nullable<global::System.DateTime> pedimentoDate, global::System.String pedimentoNumber, global::System.String remesaNumber, global::System.String pedimentoReference, global::System.Nullable<global::System.DateTime> crossingDate, global::System.Nullable<bool> customResult)
        {
            // The three leading IDs are nullable ints, followed by two nullable dates, three
            // strings and the nullable bool customResult. A null passes straight through whichever
            // of them it is.
            return RALDERIA_TdM_Entities_Instance.tdm_spVehiclePedimentoInsert(loadVehicleID, vehicleVesselVoyageXRefID, vehicleID, pedimentoDate, pedimentoNumber, remesaNumber, pedimentoReference, crossingDate, customResult);
        }

        public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> tdm_spVehicleRouteDeactivateByVehicleID(global::System.Nullable<int> vehicleID)
        {
            return RALDERIA_TdM_Entities_Instance.tdm_spVehicleRouteDeactivateByVehicleID(vehicleID);
        }

        /// <summary>
        /// The location-mapping calls below all use the second context,
        /// RALDERIA_tmp_Entities_Instance. They share no connection or transaction with the tdm_
        /// calls above.
        /// </summary>
        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.tmp_spLocationsFetchMappings_Result> tmp_spLocationsFetchMappings(global::System.Nullable<int> masterLocationID)
        {
            return RALDERIA_tmp_Entities_Instance.tmp_spLocationsFetchMappings(masterLocationID);
        }

        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.tmp_spLocationsFetchMasterLocations_Result> tmp_spLocationsFetchMasterLocations()
        {
            // Takes no arguments and returns rows from the second instance. It does not see any
            // uncommitted work done through the first.
            return RALDERIA_tmp_Entities_Instance.tmp_spLocationsFetchMasterLocations();
        }

        public global::System.Data.Objects.ObjectResult<Melsabex.RALDERIA.EltaVik.Entity.tmp_spLocationsFetchUnmapped_Result> tmp_spLocationsFetchUnmapped()
        {
            return RALDERIA_tmp_Entities_Instance.tmp_spLocationsFetchUnmapped();
        }

        public global::System.Data.Objects.ObjectResult<global::System.Nullable<decimal>> tmp_spMasterLocationInsert(global::System.Nullable<int> locationID, global::System.String locationName)
        {
            // Unlike most calls here, this returns nullable decimals, not ints. A caller needs an
            // explicit conversion to use the value as an int key.
            return RALDERIA_tmp_Entities_Instance.tmp_spMasterLocationInsert(locationID, locationName);
        }

        public global::System.Data.Objects.ObjectResult<global::System.Nullable<decimal>> tmp_spMasterLocationMapToLocation(global::System.Nullable<int> masterLocationID, global::System.Nullable<int> locationID)
        {
            // This also yields nullable decimals, while the delete and remove-mapping calls below
            // yield nullable ints.
            return RALDERIA_tmp_Entities_Instance.tmp_spMasterLocationMapToLocation(masterLocationID, locationID);
        }

        public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> tmp_spMasterLocationDelete(global::System.Nullable<int> masterLocationID)
        {
            // Takes only masterLocationID. tmp_spMasterLocationRemoveMapping below also needs a
            // locationID, so it can act on a single mapping rather than on the master location
            // itself.
            return RALDERIA_tmp_Entities_Instance.tmp_spMasterLocationDelete(masterLocationID);
        }

        public global::System.Data.Objects.ObjectResult<global::System.Nullable<int>> tmp_spMasterLocationRemoveMapping(global::System.Nullable<int> masterLocationID, global::System.Nullable<int> locationID)
        {
            // The arguments run masterLocationID then locationID, the same order as
            // tmp_spMasterLocationMapToLocation. Both are nullable ints, so swapping them still
            // compiles.
            return RALDERIA_tmp_Entities_Instance.tmp_spMasterLocationRemoveMapping(masterLocationID, locationID);
        }
    }

    #endregion
}
#pragma warning restore 1591

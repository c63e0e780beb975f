/*
 * Gathers six EDI sub-contexts (dbo, DQC, Export, Import, report and tmp) behind one disposable
 * object, so callers run stored-procedure functions on this class instead of choosing a context
 * themselves. Each sub-context is built by a private property the first time it is used, and at
 * that moment it receives the stored CommandTimeout if one is set. Changing CommandTimeout later
 * pushes the new value into every sub-context that already exists, so the timeout applies
 * whichever comes first, the setting or the first call. The wrapper methods at the end forward in
 * one line to the dbo or DQC context, and Dispose releases only the contexts that were actually
 * created.
 */
using System;
using Melsabex.RALDERIA.EltaVik.EDI.Entity;
using Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel;



namespace Melsabex.RALDERIA.EltaVik.EDI.EntityDataModel
{
    /// <summary>
    /// Override the above generated entity object to provide some options that are not easily accessible in the Entity Object model
    /// or by accessing the actual partial class structure.
    /// 
    /// 1) Set the EF Connection Command Timeouts for each sub entity purpose built for EDI Usage.  This way we can override 
    /// the default timeout to something of our choosing, which is always set when ever the sub entity classes are
    /// initialized and when the manual for setting a specific timeout is set for the class.
    /// </summary>
    public partial class EDIFVSCMSEntities:IDisposable
    {
        #region Properties

        /// <summary>
        /// Null means no override, so sub-contexts created while this is null keep whatever timeout
        /// they were built with. The last value set is kept even if no sub-context exists yet, so
        /// contexts created later still pick it up.
        /// </summary>
        private int? _CommandTimeout = null;
        /// <summary>
        /// Gets or sets the command timeout.
        /// </summary>
        /// <value>
        /// The command timeout.
        /// </value>
        public int? CommandTimeout
        {
            get
            {
                return _CommandTimeout;
            }
            // Stores the value first and then pushes it to existing contexts. For example, setting
            // 300 after the dbo context exists changes that context to 300 at once, while a DQC
            // context not yet built gets 300 on first access. Assigning null also pushes null into
            // existing contexts, but contexts created afterwards keep their own starting value
            // because InitializeEntityObject skips null.
            set
            {
                _CommandTimeout = value;
                SetCommandTimeouts(value);
            }

        }

        /// <summary>
        /// Reads the backing fields rather than the lazy properties, so it touches only contexts
        /// that already exist and never creates one just because the timeout changed. Contexts
        /// built later are covered by InitializeEntityObject instead.
        /// </summary>
        private void SetCommandTimeouts(int? value)
        {
            if (_EDIFVSCMS_dbo_Entities_Instance != null) _EDIFVSCMS_dbo_Entities_Instance.CommandTimeout = value;
            if (_EDIFVSCMS_DQC_Entities_Instance != null) _EDIFVSCMS_DQC_Entities_Instance.CommandTimeout = value;
            if (_EDIFVSCMS_Export_Entities_Instance != null) _EDIFVSCMS_Export_Entities_Instance.CommandTimeout = value;
            if (_EDIFVSCMS_Import_Entities_Instance != null) _EDIFVSCMS_Import_Entities_Instance.CommandTimeout = value;
            if (_EDIFVSCMS_report_Entities_Instance != null) _EDIFVSCMS_report_Entities_Instance.CommandTimeout = value;
            if (_EDIFVSCMS_tmp_Entities_Instance != null) _EDIFVSCMS_tmp_Entities_Instance.CommandTimeout = value;
        }

        /// <summary>
        /// Runs once per context, right after a lazy getter constructs it. It copies only a
        /// non-null timeout, so a context created while CommandTimeout is null keeps the value it
        /// was constructed with rather than being set to null.
        /// </summary>
        private void InitializeEntityObject(BaseContext entityObj)
        {
            if (CommandTimeout.HasValue)
            {
                entityObj.CommandTimeout = CommandTimeout;
            }
        }
        #endregion

        #region Entity Instance Properties
        /// <summary>
        /// Stays null until the first forwarded dbo call. SetCommandTimeouts and Dispose test this
        /// field to decide whether a dbo context exists.
        /// </summary>
        private EDIFVSCMS_dbo_Entities _EDIFVSCMS_dbo_Entities_Instance = null;
        private EDIFVSCMS_dbo_Entities EDIFVSCMS_dbo_Entities_Instance
        {
            // Builds the context and applies the current timeout before returning it, so even the
            // first stored-procedure call runs with the configured timeout. Later calls reuse the
            // same instance, so every dbo wrapper below shares one context.
            get
            {
                if (_EDIFVSCMS_dbo_Entities_Instance == null)
                {
                    _EDIFVSCMS_dbo_Entities_Instance = new EDIFVSCMS_dbo_Entities();
                    InitializeEntityObject(_EDIFVSCMS_dbo_Entities_Instance);
                }

                return _EDIFVSCMS_dbo_Entities_Instance;
            }
            // An instance assigned through this setter bypasses InitializeEntityObject and keeps
            // its own timeout until CommandTimeout is set again. Assigning null makes the next get
            // build a fresh context with the current timeout.
            set
            {
                _EDIFVSCMS_dbo_Entities_Instance = value;
            }
        }
        /// <summary>
        /// Null until the first call in the DQC region; after that it is the instance
        /// SetCommandTimeouts updates and Dispose releases.
        /// </summary>
        private EDIFVSCMS_DQC_Entities _EDIFVSCMS_DQC_Entities_Instance = null;
        private EDIFVSCMS_DQC_Entities EDIFVSCMS_DQC_Entities_Instance
        {
            // Uses the same create-on-first-get and timeout rule as the dbo property; every
            // wrapper in the DQC region forwards through the instance returned here.
            get
            {
                if (_EDIFVSCMS_DQC_Entities_Instance == null)
                {
                    _EDIFVSCMS_DQC_Entities_Instance = new EDIFVSCMS_DQC_Entities();
                    InitializeEntityObject(_EDIFVSCMS_DQC_Entities_Instance);
                }

                return _EDIFVSCMS_DQC_Entities_Instance;
            }
            set
            {
                _EDIFVSCMS_DQC_Entities_Instance = value;
            }
        }
        /// <summary>
        /// Like the other instance fields, this becomes non-null only after its getter or setter
        /// has run, which is the condition SetCommandTimeouts and Dispose check.
        /// </summary>
        private EDIFVSCMS_Export_Entities _EDIFVSCMS_Export_Entities_Instance = null;
        private EDIFVSCMS_Export_Entities EDIFVSCMS_Export_Entities_Instance
        {
            // Creates the Export context on first access and gives it the stored timeout before
            // handing it out; later reads return the same instance.
            get
            {
                if (_EDIFVSCMS_Export_Entities_Instance == null)
                {
                    _EDIFVSCMS_Export_Entities_Instance = new EDIFVSCMS_Export_Entities();
                    InitializeEntityObject(_EDIFVSCMS_Export_Entities_Instance);
                }

                return _EDIFVSCMS_Export_Entities_Instance;
            }
            set
            {
                _EDIFVSCMS_Export_Entities_Instance = value;
            }
        }
        /// <summary>
        /// Null until first access; once set, later timeout changes reach this context through
        /// SetCommandTimeouts.
        /// </summary>
        private EDIFVSCMS_Import_Entities _EDIFVSCMS_Import_Entities_Instance = null;
        private EDIFVSCMS_Import_Entities EDIFVSCMS_Import_Entities_Instance
        {
            // Creates the Import context on first access with the current timeout; a context
            // supplied through the setter below is returned as given.
            get
            {
                if (_EDIFVSCMS_Import_Entities_Instance == null)
                {
                    _EDIFVSCMS_Import_Entities_Instance = new EDIFVSCMS_Import_Entities();
                    InitializeEntityObject(_EDIFVSCMS_Import_Entities_Instance);
                }

                return _EDIFVSCMS_Import_Entities_Instance;
            }
            set
            {
                _EDIFVSCMS_Import_Entities_Instance = value;
            }
        }
        /// <summary>
        /// Null until first access; Dispose releases the report context only when this field holds
        /// one.
        /// </summary>
        private EDIFVSCMS_report_Entities _EDIFVSCMS_report_Entities_Instance = null;
        private EDIFVSCMS_report_Entities EDIFVSCMS_report_Entities_Instance
        {
            // Creates the report context on first access with the current timeout, following the
            // same rule as the other five properties.
            get
            {
                if (_EDIFVSCMS_report_Entities_Instance == null)
                {
                    _EDIFVSCMS_report_Entities_Instance = new EDIFVSCMS_report_Entities();
                    InitializeEntityObject(_EDIFVSCMS_report_Entities_Instance);
                }

                return _EDIFVSCMS_report_Entities_Instance;
            }
            set
            {
                _EDIFVSCMS_report_Entities_Instance = value;
            }
        }
        /// <summary>
        /// Null until first access; the tmp context is covered by SetCommandTimeouts and Dispose
        /// only once this field is set.
        /// </summary>
        private EDIFVSCMS_tmp_Entities _EDIFVSCMS_tmp_Entities_Instance = null;
        private EDIFVSCMS_tmp_Entities EDIFVSCMS_tmp_Entities_Instance
        {
            // Creates the tmp context on first access with the current timeout; replacing it
            // through the setter skips that step.
            get
            {
                if (_EDIFVSCMS_tmp_Entities_Instance == null)
                {
                    _EDIFVSCMS_tmp_Entities_Instance = new EDIFVSCMS_tmp_Entities();
                    InitializeEntityObject(_EDIFVSCMS_tmp_Entities_Instance);
                }

                return _EDIFVSCMS_tmp_Entities_Instance;
            }
            set
            {
                _EDIFVSCMS_tmp_Entities_Instance = value;
            }
        }
        #endregion

        #region Constructor(s)
        /// <summary>
        /// Creates no sub-context, so construction is cheap and each context is paid for only by
        /// the first wrapper that needs it. Setting CommandTimeout right after construction
        /// therefore reaches every context through InitializeEntityObject.
        /// </summary>
        public EDIFVSCMSEntities()
        {
        }
        #endregion

        #region IDisposable Members

        /// <summary>
        /// Performs application-defined tasks associated with freeing, releasing, or resetting unmanaged resources.
        /// </summary>
        public void Dispose()
        {
            // Disposes through the fields rather than the lazy properties, so contexts that were
            // never used are not created just to be disposed. The fields keep their references, so
            // a wrapper called after Dispose reaches the disposed context rather than a new one.
            if (_EDIFVSCMS_dbo_Entities_Instance != null) _EDIFVSCMS_dbo_Entities_Instance.Dispose();
            if (_EDIFVSCMS_DQC_Entities_Instance != null) _EDIFVSCMS_DQC_Entities_Instance.Dispose();
            if (_EDIFVSCMS_Export_Entities_Instance != null) _EDIFVSCMS_Export_Entities_Instance.Dispose();
            if (_EDIFVSCMS_Import_Entities_Instance != null) _EDIFVSCMS_Import_Entities_Instance.Dispose();
            if (_EDIFVSCMS_report_Entities_Instance != null) _EDIFVSCMS_report_Entities_Instance.Dispose();
            if (_EDIFVSCMS_tmp_Entities_Instance != null) _EDIFVSCMS_tmp_Entities_Instance.Dispose();
        }
        #endregion


        #region DBO ADDITIONS TO EDIFVSCMS_DBO_Entities
        /// <summary>
        /// Each wrapper in this region passes its arguments unchanged, nulls included, to the
        /// method of the same name on the dbo context and returns that ObjectResult as is. The
        /// first wrapper called creates the dbo context with the current timeout.
        /// </summary>
        public System.Data.Objects.ObjectResult<spRPTCasperRawActivitySummary_Result> spRPTCasperRawActivitySummary(Nullable<int> userID, Nullable<global::System.DateTime> dateStart, Nullable<global::System.DateTime> dateEnd)
        {
            return this.EDIFVSCMS_dbo_Entities_Instance.spRPTCasperRawActivitySummary(userID, dateStart, dateEnd);
        }
        public System.Data.Objects.ObjectResult<spRPTCasperRawDeviceSummary_Result> spRPTCasperRawDeviceSummary(Nullable<int> userID, Nullable<global::System.DateTime> dateStart, Nullable<global::System.DateTime> dateEnd)
        {
            return this.EDIFVSCMS_dbo_Entities_Instance.spRPTCasperRawDeviceSummary(userID, dateStart, dateEnd);
        }
        /// <summary>
        /// The result is a column of nullable ints, so callers should be ready for an empty result
        /// as well as a null element, since the element type allows both.
        /// </summary>
        public System.Data.Objects.ObjectResult<global::System.Nullable<int>> spLocationAliasFetchLocationIDbyLocationCode(string locationCode, Nullable<int> customerID)
        {
            return this.EDIFVSCMS_dbo_Entities_Instance.spLocationAliasFetchLocationIDbyLocationCode(locationCode, customerID);
        }
        /// <summary>
        /// The six filters are passed by position; damagesOnly is a nullable bool and is forwarded
        /// as null when null, not turned into false here.
        /// </summary>
        public System.Data.Objects.ObjectResult<spDamagePreventionRoutingMatrixSelectEDIPartnerID_Result> spDamagePreventionRoutingMatrixSelectEDIPartnerID(Nullable<int> locationID, Nullable<int> carrierID, Nullable<int> surveyTypeID, Nullable<int> companyID, Nullable<bool> damagesOnly, Nullable<int> agencyID)
        {
            return this.EDIFVSCMS_dbo_Entities_Instance.spDamagePreventionRoutingMatrixSelectEDIPartnerID(locationID, carrierID, surveyTypeID, companyID, damagesOnly, agencyID);
        }
        public System.Data.Objects.ObjectResult<global::System.Nullable<int>> spEDIExportCarrierReleaseRecordCountByCarrierID(Nullable<int> carrierID)
        {
            return this.EDIFVSCMS_dbo_Entities_Instance.spEDIExportCarrierReleaseRecordCountByCarrierID(carrierID);
        }
        /// <summary>
        /// Takes the same carrierID as the count call above plus an eDIBatchID, and like it returns
        /// a column of nullable ints.
        /// </summary>
        public System.Data.Objects.ObjectResult<global::System.Nullable<int>> spEDIExportCarrierReleaseUpdateBatchIDByCarrierID(Nullable<int> carrierID, Nullable<int> eDIBatchID)
        {
            return this.EDIFVSCMS_dbo_Entities_Instance.spEDIExportCarrierReleaseUpdateBatchIDByCarrierID(carrierID, eDIBatchID);
        }
        public System.Data.Objects.ObjectResult<dbo_spGetDealerErrorMsgDataEF_Result> dbo_spGetDealerErrorMsgDataEF(Nullable<int> errorNumber, string tableName)
        {
            return this.EDIFVSCMS_dbo_Entities_Instance.dbo_spGetDealerErrorMsgDataEF(errorNumber, tableName);
        }
        /// <summary>
        /// Eleven arguments, all strings except importBatchID, are forwarded in this exact order.
        /// departureDate and rate travel as text, so any formatting is the caller's job, and the
        /// result element is Nullable&lt;decimal&gt;, not int.
        /// </summary>
        public System.Data.Objects.ObjectResult<global::System.Nullable<decimal>> dbo_spEDIExportTalvedex540StageInsertData_EF(string sCAC, string yard, string railHead, Nullable<int> importBatchID, string vIN, string departureDate, string routeCode, string routeCode2, string invoiceNumber, string rate, string vON)
        {
            return this.EDIFVSCMS_dbo_Entities_Instance.dbo_spEDIExportTalvedex540StageInsertData_EF(sCAC, yard, railHead, importBatchID, vIN, departureDate, routeCode, routeCode2, invoiceNumber, rate, vON);
        }
        public System.Data.Objects.ObjectResult<dbo_spDamagePreventionRoutingMatrixSelectRouteDetails_Result> dbo_spDamagePreventionRoutingMatrixSelectRouteDetails(Nullable<int> locationID, Nullable<int> carrierID)
        {
            return this.EDIFVSCMS_dbo_Entities_Instance.dbo_spDamagePreventionRoutingMatrixSelectRouteDetails(locationID, carrierID);
        }
        public System.Data.Objects.ObjectResult<dbo_spDamagePreventionRoutingMatrixSelectRoutes_Result> dbo_spDamagePreventionRoutingMatrixSelectRoutes(Nullable<int> siteID, Nullable<int> companyID, Nullable<int> carrierID, Nullable<int> eDIPartnerID, Nullable<int> surveyTypeID, Nullable<bool> damages, string description)
        {
            return this.EDIFVSCMS_dbo_Entities_Instance.dbo_spDamagePreventionRoutingMatrixSelectRoutes(siteID, companyID, carrierID, eDIPartnerID, surveyTypeID, damages, description);
        }
        /// <summary>
        /// Eight arguments are forwarded by position; eventDate is a nullable DateTime here, unlike
        /// the string date in the Talvedex540 insert.
        /// </summary>
        public System.Data.Objects.ObjectResult<global::System.Nullable<int>> dbo_spEDIExportYardArrivalManufacturerStageInsert_EF(Nullable<int> locationID, Nullable<int> manufacturerID, Nullable<int> vehicleEventID, string wholeVIN, Nullable<global::System.DateTime> eventDate, string railCar, string transportationType, string carrierCode)
        {
            return this.EDIFVSCMS_dbo_Entities_Instance.dbo_spEDIExportYardArrivalManufacturerStageInsert_EF(locationID, manufacturerID, vehicleEventID, wholeVIN, eventDate, railCar, transportationType, carrierCode);
        }
        /// <summary>
        /// Fifteen arguments are forwarded by position, so a change to the dbo method's parameter
        /// list must be copied here in the same order. The wrapper name matches the dbo method name
        /// exactly, with or without the dbo_ prefix.
        /// </summary>
        public System.Data.Objects.ObjectResult<global::System.Nullable<int>> spEDIExportYardDepartureManufacturerStageInsert_EF(Nullable<int> locationID, Nullable<int> manufacturerID, Nullable<int> vehicleEventID, string wholeVIN, Nullable<global::System.DateTime> eventDate, Nullable<int> transportationModeID, string sCAC, string dealerCode, Nullable<int> groupNumber, string loadNumber, string transportationType, string rowNumber, string railCarType, string wayBill, string bOL)
        {
            return this.EDIFVSCMS_dbo_Entities_Instance.spEDIExportYardDepartureManufacturerStageInsert_EF(locationID, manufacturerID, vehicleEventID, wholeVIN, eventDate, transportationModeID, sCAC, dealerCode, groupNumber, loadNumber, transportationType, rowNumber, railCarType, wayBill, bOL);
        }
        public System.Data.Objects.ObjectResult<global::System.Nullable<int>> dbo_spGetNonDealerLocationFromLocationAliasBySPLCEF(string sPLC, Nullable<int> customerID)
        {
            return this.EDIFVSCMS_dbo_Entities_Instance.dbo_spGetNonDealerLocationFromLocationAliasBySPLCEF(sPLC, customerID);
        }
        /// <summary>
        /// This and the next three ACESG10 lookups each take only the VIN and return a column of
        /// strings; the VIN reaches the procedure exactly as the caller passes it.
        /// </summary>
        public System.Data.Objects.ObjectResult<string> spEDIImportACESG10StageFetchCurrentAllocationNumber(string vIN)
        {
            return this.EDIFVSCMS_dbo_Entities_Instance.spEDIImportACESG10StageFetchCurrentAllocationNumber(vIN);
        }
        public System.Data.Objects.ObjectResult<string> spEDIImportACESG10StageAllocationNumberFetchByVIN(string vIN)
        {
            return this.EDIFVSCMS_dbo_Entities_Instance.spEDIImportACESG10StageAllocationNumberFetchByVIN(vIN);
        }
        public System.Data.Objects.ObjectResult<string> spEDIImportACESG10StageFetchSCACByVIN(string vIN)
        {
            return this.EDIFVSCMS_dbo_Entities_Instance.spEDIImportACESG10StageFetchSCACByVIN(vIN);
        }
        public System.Data.Objects.ObjectResult<string> spEDIImportACESG10StageFetchShipToDealerByVIN(string vIN)
        {
            return this.EDIFVSCMS_dbo_Entities_Instance.spEDIImportACESG10StageFetchShipToDealerByVIN(vIN);
        }
        /// <summary>
        /// Returns Nullable&lt;decimal&gt;, while the matching update below returns
        /// Nullable&lt;int&gt;, so callers reading the insert's value must convert from decimal.
        /// </summary>
        public System.Data.Objects.ObjectResult<global::System.Nullable<decimal>> spDamagePreventionRoutingMatrixInsert(Nullable<int> locationID, Nullable<int> carrierID, Nullable<int> companyID, Nullable<int> agencyID, Nullable<int> eDIPartnerID, Nullable<bool> damagesOnly, Nullable<int> surveyType, string description, Nullable<int> createdByUserID)
        {
            return this.EDIFVSCMS_dbo_Entities_Instance.spDamagePreventionRoutingMatrixInsert(locationID, carrierID, companyID, agencyID, eDIPartnerID, damagesOnly, surveyType, description, createdByUserID);
        }
        /// <summary>
        /// Adds active and deactivatedByUserID to the editable fields; unlike the insert it has no
        /// locationID, agencyID or eDIPartnerID parameter.
        /// </summary>
        public System.Data.Objects.ObjectResult<global::System.Nullable<int>> spDamagePreventionRoutingMatrixUpdate(Nullable<int> damagePreventionRoutingMatrixID, Nullable<int> surveyTypeID, Nullable<int> companyID, Nullable<bool> damagesOnly, Nullable<bool> active, string description, Nullable<int> deactivatedByUserID, Nullable<int> carrierID)
        {
            return this.EDIFVSCMS_dbo_Entities_Instance.spDamagePreventionRoutingMatrixUpdate(damagePreventionRoutingMatrixID, surveyTypeID, companyID, damagesOnly, active, description, deactivatedByUserID, carrierID);
        }
        public System.Data.Objects.ObjectResult<global::System.Nullable<int>> spEDIImportACESG51StageArchive(Nullable<int> eDIImportACESG51StageID)
        {
            return this.EDIFVSCMS_dbo_Entities_Instance.spEDIImportACESG51StageArchive(eDIImportACESG51StageID);
        }
        /// <summary>
        /// Twelve arguments are forwarded by position, mixing string codes with nullable IDs and a
        /// nullable entryDate.
        /// </summary>
        public System.Data.Objects.ObjectResult<global::System.Nullable<int>> dbo_spEDIExportBelviriaDamageStage(string wholeVIN, Nullable<int> vINHeaderID, Nullable<int> iDMDamageID, string dmgArea, string dmgType, string dmgSeverity, Nullable<int> fVSLocationID, Nullable<int> iDMLocationID, string orderNumber, Nullable<global::System.DateTime> entryDate, string customerLocationCode, Nullable<int> locationTypeID)
        {
            return this.EDIFVSCMS_dbo_Entities_Instance.dbo_spEDIExportBelviriaDamageStage(wholeVIN, vINHeaderID, iDMDamageID, dmgArea, dmgType, dmgSeverity, fVSLocationID, iDMLocationID, orderNumber, entryDate, customerLocationCode, locationTypeID);
        }
        public System.Data.Objects.ObjectResult<dbo_spDamagePreventionRoutingMatrixFind_Result> dbo_spDamagePreventionRoutingMatrixFind(Nullable<int> locationID, Nullable<int> carrierID, Nullable<int> eDIPartnerID)
        {
            return this.EDIFVSCMS_dbo_Entities_Instance.dbo_spDamagePreventionRoutingMatrixFind(locationID, carrierID, eDIPartnerID);
        }
        public System.Data.Objects.ObjectResult<global::System.Nullable<int>> dbo_spEDIExportTalvedex540StageSelectUnbatchedCountByImportBatchID(Nullable<int> eDIImportBatchID)
        {
            return this.EDIFVSCMS_dbo_Entities_Instance.dbo_spEDIExportTalvedex540StageSelectUnbatchedCountByImportBatchID(eDIImportBatchID);
        }
        /// <summary>
        /// Takes no arguments; its Nullable&lt;int&gt; elements have the same type as the
        /// eDIImportBatchID parameter of the count call above and the update call below.
        /// </summary>
        public System.Data.Objects.ObjectResult<global::System.Nullable<int>> dbo_spEDIExportTalvedex540StageSelectUniqueImportBatches()
        {
            return this.EDIFVSCMS_dbo_Entities_Instance.dbo_spEDIExportTalvedex540StageSelectUniqueImportBatches();
        }

        /// <summary>
        /// Takes both an import batch ID and an EDI batch ID, in that order; swapping them still
        /// compiles because both are Nullable&lt;int&gt;.
        /// </summary>
        public System.Data.Objects.ObjectResult<global::System.Nullable<int>> dbo_spEDIExportTalvedex540StageUpdateUnbatchedByImportBatchID(Nullable<int> eDIImportBatchID, Nullable<int> eDIBatchID)
        {
            return this.EDIFVSCMS_dbo_Entities_Instance.dbo_spEDIExportTalvedex540StageUpdateUnbatchedByImportBatchID(eDIImportBatchID, eDIBatchID);
        }
        public System.Data.Objects.ObjectResult<spDamagePreventionRoutingMatrixSelectByID_Result> spDamagePreventionRoutingMatrixSelectByID(Nullable<int> damagePreventionRoutingMatrixID)
        {
            return this.EDIFVSCMS_dbo_Entities_Instance.spDamagePreventionRoutingMatrixSelectByID(damagePreventionRoutingMatrixID);
        }
        #endregion

        #region DQC ADDITIONS TO EDIFVSCMS_DQC_Entities


        /// <summary>
        /// Each wrapper in this region forwards to the DQC context the same way, so the first one
        /// called creates that context with the current CommandTimeout.
        /// </summary>
        public System.Data.Objects.ObjectResult<dqc_spCasperImportRejectSummary_Result> dqc_spCasperImportRejectSummary(Nullable<int> userID)
        {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spCasperImportRejectSummary(userID);
        }
        public System.Data.Objects.ObjectResult<dqc_spEventFetchByName_Result> dqc_spEventFetchByName(string eventName)
        {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spEventFetchByName(eventName);
        }
        /// <summary>
        /// Returns Nullable&lt;decimal&gt;, like the other DQC inserts in this region, so callers
        /// that need an int must cast.
        /// </summary>
        public System.Data.Objects.ObjectResult<global::System.Nullable<decimal>> dqc_spAuthorizationRequestInsert(string reasonComment, Nullable<int> requestedByID, Nullable<global::System.DateTime> requestedDate, Nullable<int> fVSEventSourceID, Nullable<int> eventID)
        {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spAuthorizationRequestInsert(reasonComment, requestedByID, requestedDate, fVSEventSourceID, eventID);
        }
        /// <summary>
        /// The result type name ends in Result1 and is returned exactly as the DQC context produces
        /// it.
        /// </summary>
        public System.Data.Objects.ObjectResult<dqc_spEventFetchByID_Result1> dqc_spEventFetchByID(Nullable<int> iD)
        {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spEventFetchByID(iD);
        }
        public System.Data.Objects.ObjectResult<dqc_spEventFetchAll_Result> dqc_spEventFetchAll()
        {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spEventFetchAll();
        }
        public System.Data.Objects.ObjectResult<dqc_spReasonCategoryFetchAll_Result> dqc_spReasonCategoryFetchAll()
        {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spReasonCategoryFetchAll();
        }
        public System.Data.Objects.ObjectResult<dqc_spReasonCategoryFetchByID_Result> dqc_spReasonCategoryFetchByID(Nullable<int> reasonCategoryID)
        {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spReasonCategoryFetchByID(reasonCategoryID);
        }
        public System.Data.Objects.ObjectResult<dqc_spAuthorizationFetchByID_Result> dqc_spAuthorizationFetchByID(Nullable<int> authorizationID)
        {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spAuthorizationFetchByID(authorizationID);
        }
        public System.Data.Objects.ObjectResult<global::System.Nullable<decimal>> dqc_spAuthorizationInsert(Nullable<int> authorizedByID, Nullable<global::System.DateTime> authorizedDate, Nullable<int> fVSEventSourceID, Nullable<int> eventID, Nullable<bool> approved, string comment)
        {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spAuthorizationInsert(authorizedByID, authorizedDate, fVSEventSourceID, eventID, approved, comment);
        }
        public System.Data.Objects.ObjectResult<dqc_spAuthorizationRequestByFetchByID_Result> dqc_spAuthorizationRequestByFetchByID(Nullable<int> authorizationRequestID)
        {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spAuthorizationRequestByFetchByID(authorizationRequestID);
        }
        /// <summary>
        /// Takes no filter; the next wrapper returns a different result type and narrows the same
        /// kind of fetch by eventName.
        /// </summary>
        public System.Data.Objects.ObjectResult<spAuthorizationRequestNotificationNotSentFetch_Result> spAuthorizationRequestNotificationNotSentFetch()
        {
            return this.EDIFVSCMS_DQC_Entities_Instance.spAuthorizationRequestNotificationNotSentFetch();
        }
        public System.Data.Objects.ObjectResult<spAuthorizationRequestNotificationNotSentFetchByEventName_Result> spAuthorizationRequestNotificationNotSentFetchByEventName(string eventName)
        {
            return this.EDIFVSCMS_DQC_Entities_Instance.spAuthorizationRequestNotificationNotSentFetchByEventName(eventName);
        }
        public System.Data.Objects.ObjectResult<spPaperingStageReasonSummaryFetchByRequestAuthID_Result> spPaperingStageReasonSummaryFetchByRequestAuthID(Nullable<int> requestAuthID)
        {
            return this.EDIFVSCMS_DQC_Entities_Instance.spPaperingStageReasonSummaryFetchByRequestAuthID(requestAuthID);
        }
        /// <summary>
        /// This update returns Nullable&lt;decimal&gt;, unlike dqc_spReasonCategoryUpdateByID
        /// below, which returns Nullable&lt;int&gt;.
        /// </summary>
        public System.Data.Objects.ObjectResult<global::System.Nullable<decimal>> spAuthorizationRequestUpdateNotificationSentByAuthorizationID(Nullable<int> authorizationRequestID, Nullable<global::System.DateTime> notificationDate)
        {
            return this.EDIFVSCMS_DQC_Entities_Instance.spAuthorizationRequestUpdateNotificationSentByAuthorizationID(authorizationRequestID, notificationDate);
        }
        public System.Data.Objects.ObjectResult<spCasperPaperingUniqueLocationIDFetchByAuthRequestID_Result> spCasperPaperingUniqueLocationIDFetchByAuthRequestID(Nullable<int> authRequestID)
        {
            return this.EDIFVSCMS_DQC_Entities_Instance.spCasperPaperingUniqueLocationIDFetchByAuthRequestID(authRequestID);
        }
        public System.Data.Objects.ObjectResult<dqc_spArrivalInspectionStageFetchByID_Result> dqc_spArrivalInspectionStageFetchByID(Nullable<int> dqcID)
        {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spArrivalInspectionStageFetchByID(dqcID);
        }
        /// <summary>
        /// The @ prefix lets the C# keyword operator be used as a parameter name. All 33 arguments
        /// are forwarded by position and many share the type Nullable&lt;int&gt;, so a reordering
        /// that is not copied exactly into the forwarded call would still compile.
        /// </summary>
        public System.Data.Objects.ObjectResult<global::System.Nullable<decimal>> dqc_spArrivalInspectionStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, Nullable<int> parkZoneID, string vinToken, Nullable<int> statusID, string comments, Nullable<int> carrierID, Nullable<int> areaID, Nullable<int> areaSubID, Nullable<int> typeID, Nullable<int> typeSubID, Nullable<int> severityID, Nullable<int> severitySubID, Nullable<int> claimID, Nullable<int> causeID)
        {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spArrivalInspectionStageInsert(stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, parkZoneID, vinToken, statusID, comments, carrierID, areaID, areaSubID, typeID, typeSubID, severityID, severitySubID, claimID, causeID);
        }
        public System.Data.Objects.ObjectResult<dqc_spPendingApprovalSummaryByLocationIDEventID_Result> dqc_spPendingApprovalSummaryByLocationIDEventID(Nullable<int> locationID, Nullable<int> eventID)
        {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spPendingApprovalSummaryByLocationIDEventID(locationID, eventID);
        }
        public System.Data.Objects.ObjectResult<dqc_spReasonCategoryFetchAllByEnabled_Result> dqc_spReasonCategoryFetchAllByEnabled(Nullable<bool> enabled)
        {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spReasonCategoryFetchAllByEnabled(enabled);
        }
        /// <summary>
        /// Returns Nullable&lt;decimal&gt;, while the update by ID below returns
        /// Nullable&lt;int&gt;; both take the same description, enabled and userName values.
        /// </summary>
        public System.Data.Objects.ObjectResult<global::System.Nullable<decimal>> dqc_spReasonCategoryInsert(string description, Nullable<bool> enabled, string userName)
        {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spReasonCategoryInsert(description, enabled, userName);
        }
        public System.Data.Objects.ObjectResult<global::System.Nullable<int>> dqc_spReasonCategoryUpdateByID(Nullable<int> reasonCategoryID, string description, Nullable<bool> enabled, string userName)
        {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spReasonCategoryUpdateByID(reasonCategoryID, description, enabled, userName);
        }
        public System.Data.Objects.ObjectResult<dqc_spCasperArrivalInspectionUniqueLocationIDFetchByAuthRequestID_Result> dqc_spCasperArrivalInspectionUniqueLocationIDFetchByAuthRequestID(Nullable<int> authRequestID)
        {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spCasperArrivalInspectionUniqueLocationIDFetchByAuthRequestID(authRequestID);
        }
        public System.Data.Objects.ObjectResult<dqc_spArrivalInspectionStageReasonSummaryFetchByRequestAuthID_Result> dqc_spArrivalInspectionStageReasonSummaryFetchByRequestAuthID(Nullable<int> requestAuthID)
        {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spArrivalInspectionStageReasonSummaryFetchByRequestAuthID(requestAuthID);
        }
        /// <summary>
        /// This and the next three token-assign fetches each select by a different single key:
        /// authorization ID, authorization request ID, dqc ID or location ID.
        /// </summary>
        public System.Data.Objects.ObjectResult<dqc_spTokenAssignStageFetchByAuthorizationID_Result> dqc_spTokenAssignStageFetchByAuthorizationID(Nullable<int> authorizationID)
        {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spTokenAssignStageFetchByAuthorizationID(authorizationID);
        }
        public System.Data.Objects.ObjectResult<dqc_spTokenAssignStageFetchByAuthorizationRequestID_Result> dqc_spTokenAssignStageFetchByAuthorizationRequestID(Nullable<int> authorizationRequestID)
        {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spTokenAssignStageFetchByAuthorizationRequestID(authorizationRequestID);
        }
        public System.Data.Objects.ObjectResult<dqc_spTokenAssignStageFetchByID_Result> dqc_spTokenAssignStageFetchByID(Nullable<int> dqcID)
        {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spTokenAssignStageFetchByID(dqcID);
        }
        public System.Data.Objects.ObjectResult<dqc_spTokenAssignStageFetchByLocationID_Result> dqc_spTokenAssignStageFetchByLocationID(Nullable<int> locationID)
        {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spTokenAssignStageFetchByLocationID(locationID);
        }
        /// <summary>
        /// Shares its first twenty parameters, in the same order, with the arrival inspection
        /// insert above, then ends with vIN and token instead of parkZoneID through causeID.
        /// </summary>
        public System.Data.Objects.ObjectResult<global::System.Nullable<decimal>> dqc_spTokenAssignStageInsert(Nullable<int> stageID, Nullable<int> casperSourceID, Nullable<int> eventSourceID, Nullable<int> locationID, Nullable<global::System.DateTime> workDate, Nullable<int> shift, string @operator, Nullable<global::System.DateTime> eventDate, Nullable<decimal> tZOffset, Nullable<int> eventTypeID, Nullable<int> authorizationRequestID, Nullable<int> correctedStageID, Nullable<int> dQCEventID, string dQCExplanation, Nullable<int> parentID, Nullable<int> authorizationID, Nullable<bool> markForDelete, Nullable<bool> isModified, Nullable<int> reasonCategoryID, Nullable<int> dQCReprocessCount, string vIN, string token)
        {
            return this.EDIFVSCMS_DQC_Entities_Instance.dqc_spTokenAssignStageInsert(stageID, casperSourceID, eventSourceID, locationID, workDate, shift, @operator, eventDate, tZOffset, eventTypeID, authorizationRequestID, correctedStageID, dQCEventID, dQCExplanation, parentID, authorizationID, markForDelete, isModified, reasonCategoryID, dQCReprocessCount, vIN, token);
        }
        #endregion
    }
}

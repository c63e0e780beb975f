/*
 * Groups twenty data contexts, one per RALDERIA schema group, behind a single disposable object,
 * so callers reach their calls without choosing or creating a context themselves. Each public
 * wrapper goes through a private property that creates its context on first use and then applies
 * the shared command timeout. The CommandTimeout setter stores the value and pushes it to the
 * contexts that already exist, and InitializeEntityObject covers contexts created later, so the
 * timeout can be set before or after the first call. Dispose releases only the contexts that were
 * actually created.
 */
using System;
using System.Data.SqlClient;
using Melsabex.RALDERIA.EltaVik.Entity;
using System.Data.Objects;


namespace Melsabex.RALDERIA.EltaVik.EntityDataModel
{
    public partial class RALDERIAEntities : IDisposable
    {
        #region Entity Instances

        /// <summary>
        /// Each field stays null until its property getter first runs, and that null is how
        /// SetCommandTimeouts and Dispose skip contexts never used. Adding a context means touching
        /// four places in step: a field here, a lazy getter, a line in SetCommandTimeouts and a
        /// line in Dispose; missing either of the last two leaves that context without the shared
        /// timeout or undisposed.
        /// </summary>
        private RALDERIA_dorvilor_Entities _RALDERIA_dorvilor_Entities_Instance = null;
        /// <summary>
        /// Backs every cas_ wrapper below; like its neighbours it holds at most one context for the
        /// life of this object.
        /// </summary>
        private RALDERIA_cas_Entities _RALDERIA_cas_Entities_Instance = null;
        private RALDERIA_CdM_Entities _RALDERIA_CdM_Entities_Instance = null;
        private RALDERIA_tallerix_Entities _RALDERIA_tallerix_Entities_Instance = null;
        private RALDERIA_dbo_Entities _RALDERIA_dbo_Entities_Instance = null;
        private RALDERIA_DVO_Entities _RALDERIA_DVO_Entities_Instance = null;
        private RALDERIA_ECM_Entities _RALDERIA_ECM_Entities_Instance = null;
        private RALDERIA_edi_Entities _RALDERIA_edi_Entities_Instance = null;
        private RALDERIA_log_Entities _RALDERIA_log_Entities_Instance = null;
        private RALDERIA_mobile_Entities _RALDERIA_mobile_Entities_Instance = null;
        private RALDERIA_prebay_Entities _RALDERIA_prebay_Entities_Instance = null;
        private RALDERIA_railLoading_Entities _RALDERIA_railLoading_Entities_Instance = null;
        private RALDERIA_Remarketing_Entities _RALDERIA_Remarketing_Entities_Instance = null;
        private RALDERIA_Repuve_Entities _RALDERIA_Repuve_Entities_Instance = null;
        private RALDERIA_RFID_Entities _RALDERIA_RFID_Entities_Instance = null;
        private RALDERIA_routeReports_Entities _RALDERIA_routeReports_Entities_Instance = null;
        private RALDERIA_route_Entities _RALDERIA_route_Entities_Instance = null;
        private RALDERIA_SCA_Entities _RALDERIA_SCA_Entities_Instance = null;
        private RALDERIA_TdM_Entities _RALDERIA_TdM_Entities_Instance = null;
        private RALDERIA_tmp_Entities _RALDERIA_tmp_Entities_Instance = null;

        #endregion

        #region Context Properties


        /// <summary>
        /// Null means no override has been asked for, so newly created contexts keep their own
        /// default timeout.
        /// </summary>
        private int? _CommandTimeout = null;

        /// <summary>
        /// The value is nullable and passed through unchanged, so whatever the contexts accept as a
        /// timeout, including null, reaches them as given.
        /// </summary>
        public int? CommandTimeout
        {

            get { return _CommandTimeout; }
            // The order matters only for contexts created later: the field is written first so
            // InitializeEntityObject sees the new value, and existing contexts are then updated
            // one by one.
            set
            {
                _CommandTimeout = value;
                SetCommandTimeouts(value);
            }
        }

        /// <summary>
        /// Touches only contexts already created; a null field is skipped, and that context picks
        /// the value up later from InitializeEntityObject. A null value is written through to the
        /// existing contexts as well, so setting CommandTimeout to null after use clears it on
        /// those contexts.
        /// </summary>
        private void SetCommandTimeouts(int? value)
        {

            if (_RALDERIA_dorvilor_Entities_Instance != null) _RALDERIA_dorvilor_Entities_Instance.CommandTimeout = value;
            if (_RALDERIA_cas_Entities_Instance != null) _RALDERIA_cas_Entities_Instance.CommandTimeout = value;
            if (_RALDERIA_CdM_Entities_Instance != null) _RALDERIA_CdM_Entities_Instance.CommandTimeout = value;
            if (_RALDERIA_tallerix_Entities_Instance != null) _RALDERIA_tallerix_Entities_Instance.CommandTimeout = value;
            if (_RALDERIA_dbo_Entities_Instance != null) _RALDERIA_dbo_Entities_Instance.CommandTimeout = value;
            if (_RALDERIA_DVO_Entities_Instance != null) _RALDERIA_DVO_Entities_Instance.CommandTimeout = value;
            if (_RALDERIA_ECM_Entities_Instance != null) _RALDERIA_ECM_Entities_Instance.CommandTimeout = value;
            if (_RALDERIA_edi_Entities_Instance != null) _RALDERIA_edi_Entities_Instance.CommandTimeout = value;
            if (_RALDERIA_log_Entities_Instance != null) _RALDERIA_log_Entities_Instance.CommandTimeout = value;
            if (_RALDERIA_mobile_Entities_Instance != null) _RALDERIA_mobile_Entities_Instance.CommandTimeout = value;
            if (_RALDERIA_prebay_Entities_Instance != null) _RALDERIA_prebay_Entities_Instance.CommandTimeout = value;
            if (_RALDERIA_railLoading_Entities_Instance != null) _RALDERIA_railLoading_Entities_Instance.CommandTimeout = value;
            if (_RALDERIA_Remarketing_Entities_Instance != null) _RALDERIA_Remarketing_Entities_Instance.CommandTimeout = value;
            if (_RALDERIA_Repuve_Entities_Instance != null) _RALDERIA_Repuve_Entities_Instance.CommandTimeout = value;
            if (_RALDERIA_RFID_Entities_Instance != null) _RALDERIA_RFID_Entities_Instance.CommandTimeout = value;
            if (_RALDERIA_routeReports_Entities_Instance != null) _RALDERIA_routeReports_Entities_Instance.CommandTimeout = value;
            if (_RALDERIA_route_Entities_Instance != null) _RALDERIA_route_Entities_Instance.CommandTimeout = value;
            if (_RALDERIA_SCA_Entities_Instance != null) _RALDERIA_SCA_Entities_Instance.CommandTimeout = value;
            if (_RALDERIA_TdM_Entities_Instance != null) _RALDERIA_TdM_Entities_Instance.CommandTimeout = value;
            if (_RALDERIA_tmp_Entities_Instance != null) _RALDERIA_tmp_Entities_Instance.CommandTimeout = value;

        }

        /// <summary>
        /// Copies the stored timeout only when it has a value, so a stored null leaves a fresh
        /// context at its own default instead of overwriting it. Example: set CommandTimeout to 60,
        /// call a dorvilor wrapper, then set it to null. The dorvilor context is given null by
        /// SetCommandTimeouts, while a cas context created afterwards is not touched here and keeps
        /// its default.
        /// </summary>
        private void InitializeEntityObject(BaseContext entityObj)
        {

            // Each context is passed in as BaseContext, so every context type handled here must
            // convert to it for this one helper to serve all twenty getters.
            if (this.CommandTimeout.HasValue)
            {
                entityObj.CommandTimeout = this.CommandTimeout;
            }

        }

        /// <summary>
        /// Lazy accessor: the first read creates the context and applies the timeout, and every
        /// later read returns the same instance, so all dorvilor_ wrappers on this object share one
        /// context and whatever state it keeps.
        /// </summary>
        private RALDERIA_dorvilor_Entities RALDERIA_dorvilor_Entities_Instance
        {

            get
            {

                // The null test is the only guard, so assigning null through the setter makes the
                // next read build a fresh context.
                if (_RALDERIA_dorvilor_Entities_Instance == null)
                {
                    _RALDERIA_dorvilor_Entities_Instance = new RALDERIA_dorvilor_Entities();
                    // Runs after the field is assigned, so the timeout is applied to the very
                    // instance that every later call will receive.
                    this.InitializeEntityObject(_RALDERIA_dorvilor_Entities_Instance);
                }
                return _RALDERIA_dorvilor_Entities_Instance;
            }
            // The setter stores the instance exactly as given and applies no timeout; only a later
            // assignment to CommandTimeout reaches it. Whatever was held before is not disposed
            // here.
            set { _RALDERIA_dorvilor_Entities_Instance = value; }
        }

        /// <summary>
        /// Same lazy pattern as the dorvilor accessor; the cas_ wrappers below are its callers in
        /// this class.
        /// </summary>
        private RALDERIA_cas_Entities RALDERIA_cas_Entities_Instance
        {

            get
            {

                if (_RALDERIA_cas_Entities_Instance == null)
                {
                    _RALDERIA_cas_Entities_Instance = new RALDERIA_cas_Entities();
                    this.InitializeEntityObject(_RALDERIA_cas_Entities_Instance);
                }
                return _RALDERIA_cas_Entities_Instance;
            }
            set { _RALDERIA_cas_Entities_Instance = value; }
        }

        /// <summary>
        /// Created only when something reads this property; until then Dispose and
        /// SetCommandTimeouts pass over its null field.
        /// </summary>
        private RALDERIA_CdM_Entities RALDERIA_CdM_Entities_Instance
        {

            get
            {

                if (_RALDERIA_CdM_Entities_Instance == null)
                {
                    _RALDERIA_CdM_Entities_Instance = new RALDERIA_CdM_Entities();
                    this.InitializeEntityObject(_RALDERIA_CdM_Entities_Instance);
                }
                return _RALDERIA_CdM_Entities_Instance;
            }
            set { _RALDERIA_CdM_Entities_Instance = value; }
        }

        private RALDERIA_tallerix_Entities RALDERIA_tallerix_Entities_Instance
        {

            get
            {

                if (_RALDERIA_tallerix_Entities_Instance == null)
                {
                    _RALDERIA_tallerix_Entities_Instance = new RALDERIA_tallerix_Entities();
                    this.InitializeEntityObject(_RALDERIA_tallerix_Entities_Instance);
                }
                return _RALDERIA_tallerix_Entities_Instance;
            }
            set { _RALDERIA_tallerix_Entities_Instance = value; }
        }

        private RALDERIA_dbo_Entities RALDERIA_dbo_Entities_Instance
        {

            get
            {

                if (_RALDERIA_dbo_Entities_Instance == null)
                {
                    _RALDERIA_dbo_Entities_Instance = new RALDERIA_dbo_Entities();
                    this.InitializeEntityObject(_RALDERIA_dbo_Entities_Instance);
                }
                return _RALDERIA_dbo_Entities_Instance;
            }
            set { _RALDERIA_dbo_Entities_Instance = value; }
        }

        private RALDERIA_DVO_Entities RALDERIA_DVO_Entities_Instance
        {

            get
            {

                if (_RALDERIA_DVO_Entities_Instance == null)
                {
                    _RALDERIA_DVO_Entities_Instance = new RALDERIA_DVO_Entities();
                    this.InitializeEntityObject(_RALDERIA_DVO_Entities_Instance);
                }
                return _RALDERIA_DVO_Entities_Instance;
            }
            set { _RALDERIA_DVO_Entities_Instance = value; }
        }

        private RALDERIA_ECM_Entities RALDERIA_ECM_Entities_Instance
        {

            get
            {

                if (_RALDERIA_ECM_Entities_Instance == null)
                {
                    _RALDERIA_ECM_Entities_Instance = new RALDERIA_ECM_Entities();
                    this.InitializeEntityObject(_RALDERIA_ECM_Entities_Instance);
                }
                return _RALDERIA_ECM_Entities_Instance;
            }
            set { _RALDERIA_ECM_Entities_Instance = value; }
        }

        private RALDERIA_edi_Entities RALDERIA_edi_Entities_Instance
        {

            get
            {

                if (_RALDERIA_edi_Entities_Instance == null)
                {
                    _RALDERIA_edi_Entities_Instance = new RALDERIA_edi_Entities();
                    this.InitializeEntityObject(_RALDERIA_edi_Entities_Instance);
                }
                return _RALDERIA_edi_Entities_Instance;
            }
            set { _RALDERIA_edi_Entities_Instance = value; }
        }

        /// <summary>
        /// Like the other accessors, an instance assigned through the setter is returned as is,
        /// without InitializeEntityObject, so it carries only the timeout it already had.
        /// </summary>
        private RALDERIA_log_Entities RALDERIA_log_Entities_Instance
        {

            get
            {

                if (_RALDERIA_log_Entities_Instance == null)
                {
                    _RALDERIA_log_Entities_Instance = new RALDERIA_log_Entities();
                    this.InitializeEntityObject(_RALDERIA_log_Entities_Instance);
                }
                return _RALDERIA_log_Entities_Instance;
            }
            set { _RALDERIA_log_Entities_Instance = value; }
        }

        private RALDERIA_mobile_Entities RALDERIA_mobile_Entities_Instance
        {

            get
            {

                if (_RALDERIA_mobile_Entities_Instance == null)
                {
                    _RALDERIA_mobile_Entities_Instance = new RALDERIA_mobile_Entities();
                    this.InitializeEntityObject(_RALDERIA_mobile_Entities_Instance);
                }
                return _RALDERIA_mobile_Entities_Instance;
            }
            set { _RALDERIA_mobile_Entities_Instance = value; }
        }

        private RALDERIA_prebay_Entities RALDERIA_prebay_Entities_Instance
        {

            get
            {

                if (_RALDERIA_prebay_Entities_Instance == null)
                {
                    _RALDERIA_prebay_Entities_Instance = new RALDERIA_prebay_Entities();
                    this.InitializeEntityObject(_RALDERIA_prebay_Entities_Instance);
                }
                return _RALDERIA_prebay_Entities_Instance;
            }
            set { _RALDERIA_prebay_Entities_Instance = value; }
        }

        private RALDERIA_railLoading_Entities RALDERIA_railLoading_Entities_Instance
        {

            get
            {

                if (_RALDERIA_railLoading_Entities_Instance == null)
                {
                    _RALDERIA_railLoading_Entities_Instance = new RALDERIA_railLoading_Entities();
                    this.InitializeEntityObject(_RALDERIA_railLoading_Entities_Instance);
                }
                return _RALDERIA_railLoading_Entities_Instance;
            }
            set { _RALDERIA_railLoading_Entities_Instance = value; }
        }

        private RALDERIA_Remarketing_Entities RALDERIA_Remarketing_Entities_Instance
        {

            get
            {

                if (_RALDERIA_Remarketing_Entities_Instance == null)
                {
                    _RALDERIA_Remarketing_Entities_Instance = new RALDERIA_Remarketing_Entities();
                    this.InitializeEntityObject(_RALDERIA_Remarketing_Entities_Instance);
                }
                return _RALDERIA_Remarketing_Entities_Instance;
            }
            set { _RALDERIA_Remarketing_Entities_Instance = value; }
        }

        private RALDERIA_Repuve_Entities RALDERIA_Repuve_Entities_Instance
        {

            get
            {

                if (_RALDERIA_Repuve_Entities_Instance == null)
                {
                    _RALDERIA_Repuve_Entities_Instance = new RALDERIA_Repuve_Entities();
                    this.InitializeEntityObject(_RALDERIA_Repuve_Entities_Instance);
                }
                return _RALDERIA_Repuve_Entities_Instance;
            }
            set { _RALDERIA_Repuve_Entities_Instance = value; }
        }

        private RALDERIA_RFID_Entities RALDERIA_RFID_Entities_Instance
        {

            get
            {

                if (_RALDERIA_RFID_Entities_Instance == null)
                {
                    _RALDERIA_RFID_Entities_Instance = new RALDERIA_RFID_Entities();
                    this.InitializeEntityObject(_RALDERIA_RFID_Entities_Instance);
                }
                return _RALDERIA_RFID_Entities_Instance;
            }
            set { _RALDERIA_RFID_Entities_Instance = value; }
        }

        private RALDERIA_routeReports_Entities RALDERIA_routeReports_Entities_Instance
        {

            get
            {

                if (_RALDERIA_routeReports_Entities_Instance == null)
                {
                    _RALDERIA_routeReports_Entities_Instance = new RALDERIA_routeReports_Entities();
                    this.InitializeEntityObject(_RALDERIA_routeReports_Entities_Instance);
                }
                return _RALDERIA_routeReports_Entities_Instance;
            }
            set { _RALDERIA_routeReports_Entities_Instance = value; }
        }

        private RALDERIA_route_Entities RALDERIA_route_Entities_Instance
        {

            get
            {

                if (_RALDERIA_route_Entities_Instance == null)
                {
                    _RALDERIA_route_Entities_Instance = new RALDERIA_route_Entities();
                    this.InitializeEntityObject(_RALDERIA_route_Entities_Instance);
                }
                return _RALDERIA_route_Entities_Instance;
            }
            set { _RALDERIA_route_Entities_Instance = value; }
        }

        private RALDERIA_SCA_Entities RALDERIA_SCA_Entities_Instance
        {

            get
            {

                if (_RALDERIA_SCA_Entities_Instance == null)
                {
                    _RALDERIA_SCA_Entities_Instance = new RALDERIA_SCA_Entities();
                    this.InitializeEntityObject(_RALDERIA_SCA_Entities_Instance);
                }
                return _RALDERIA_SCA_Entities_Instance;
            }
            set { _RALDERIA_SCA_Entities_Instance = value; }
        }

        private RALDERIA_TdM_Entities RALDERIA_TdM_Entities_Instance
        {

            get
            {

                if (_RALDERIA_TdM_Entities_Instance == null)
                {
                    _RALDERIA_TdM_Entities_Instance = new RALDERIA_TdM_Entities();
                    this.InitializeEntityObject(_RALDERIA_TdM_Entities_Instance);
                }
                return _RALDERIA_TdM_Entities_Instance;
            }
            set { _RALDERIA_TdM_Entities_Instance = value; }
        }

        /// <summary>
        /// Last of the twenty accessors, all built the same way; a new schema group would follow
        /// this shape and also be added to SetCommandTimeouts and Dispose.
        /// </summary>
        private RALDERIA_tmp_Entities RALDERIA_tmp_Entities_Instance
        {

            get
            {

                if (_RALDERIA_tmp_Entities_Instance == null)
                {
                    _RALDERIA_tmp_Entities_Instance = new RALDERIA_tmp_Entities();
                    this.InitializeEntityObject(_RALDERIA_tmp_Entities_Instance);
                }
                return _RALDERIA_tmp_Entities_Instance;
            }
            set { _RALDERIA_tmp_Entities_Instance = value; }
        }


        #endregion




        /// <summary>
        /// Disposes only the contexts that were created, in field order, skipping null fields. The
        /// fields keep their references afterwards, so a getter read after Dispose returns the
        /// disposed context rather than building a new one. If one Dispose call throws, the
        /// contexts listed after it are not reached.
        /// </summary>
        public void Dispose()
        {
            if (_RALDERIA_dorvilor_Entities_Instance != null) _RALDERIA_dorvilor_Entities_Instance.Dispose();
            if (_RALDERIA_cas_Entities_Instance != null) _RALDERIA_cas_Entities_Instance.Dispose();
            if (_RALDERIA_CdM_Entities_Instance != null) _RALDERIA_CdM_Entities_Instance.Dispose();
            if (_RALDERIA_tallerix_Entities_Instance != null) _RALDERIA_tallerix_Entities_Instance.Dispose();
            if (_RALDERIA_dbo_Entities_Instance != null) _RALDERIA_dbo_Entities_Instance.Dispose();
            if (_RALDERIA_DVO_Entities_Instance != null) _RALDERIA_DVO_Entities_Instance.Dispose();
            if (_RALDERIA_ECM_Entities_Instance != null) _RALDERIA_ECM_Entities_Instance.Dispose();
            if (_RALDERIA_edi_Entities_Instance != null) _RALDERIA_edi_Entities_Instance.Dispose();
            if (_RALDERIA_log_Entities_Instance != null) _RALDERIA_log_Entities_Instance.Dispose();
            if (_RALDERIA_mobile_Entities_Instance != null) _RALDERIA_mobile_Entities_Instance.Dispose();
            if (_RALDERIA_prebay_Entities_Instance != null) _RALDERIA_prebay_Entities_Instance.Dispose();
            if (_RALDERIA_railLoading_Entities_Instance != null) _RALDERIA_railLoading_Entities_Instance.Dispose();
            if (_RALDERIA_Remarketing_Entities_Instance != null) _RALDERIA_Remarketing_Entities_Instance.Dispose();
            if (_RALDERIA_Repuve_Entities_Instance != null) _RALDERIA_Repuve_Entities_Instance.Dispose();
            if (_RALDERIA_RFID_Entities_Instance != null) _RALDERIA_RFID_Entities_Instance.Dispose();
            if (_RALDERIA_routeReports_Entities_Instance != null) _RALDERIA_routeReports_Entities_Instance.Dispose();
            if (_RALDERIA_route_Entities_Instance != null) _RALDERIA_route_Entities_Instance.Dispose();
            if (_RALDERIA_SCA_Entities_Instance != null) _RALDERIA_SCA_Entities_Instance.Dispose();
            if (_RALDERIA_TdM_Entities_Instance != null) _RALDERIA_TdM_Entities_Instance.Dispose();
            if (_RALDERIA_tmp_Entities_Instance != null) _RALDERIA_tmp_Entities_Instance.Dispose();
        }




        #region RALDERIA_dorvilor_Entities Methods


        /// <summary>
        /// Each wrapper in this region forwards its arguments unchanged, in the same order, to the
        /// dorvilor context, creating that context on the first call. The returned ObjectResult can
        /// be enumerated only once, so callers needing the rows twice should copy them to a list
        /// first.
        /// </summary>
        public ObjectResult<dorvilor_spRPTPODStatus_Result> dorvilor_spRPTPODStatus(Nullable<global::System.DateTime> startRange, Nullable<global::System.DateTime> endRange, Nullable<int> manufacturerID, Nullable<int> podStatusCode, Nullable<int> shipToLocationID, string invoiceNumber, Nullable<int> carrierID, Nullable<global::System.DateTime> systemStart, Nullable<global::System.DateTime> systemEnd, string vinList)
        {
            return this.RALDERIA_dorvilor_Entities_Instance.dorvilor_spRPTPODStatus(startRange, endRange, manufacturerID, podStatusCode, shipToLocationID, invoiceNumber, carrierID, systemStart, systemEnd, vinList);
        }


        /// <summary>
        /// The manufacturer IDs come in as one string rather than a collection; the string is
        /// passed on untouched, so its format is whatever the context method expects.
        /// </summary>
        public ObjectResult<dorvilor_spManualASNSelectForWagonYardBayPlan_Result> dorvilor_spManualASNSelectForWagonYardBayPlan(Nullable<global::System.DateTime> startRange, Nullable<global::System.DateTime> endRange, Nullable<bool> onlyNotAssigned, Nullable<int> loadPlanID, Nullable<int> customerID, Nullable<int> locationID, global::System.String manufacturerIDList)
        {
            return this.RALDERIA_dorvilor_Entities_Instance.dorvilor_spManualASNSelectForWagonYardBayPlan(startRange, endRange, onlyNotAssigned, loadPlanID, customerID, locationID, manufacturerIDList);
        }


        public ObjectResult<dorvilor_spWagonYardBayPlanFetchOpenPlans_Result> dorvilor_spWagonYardBayPlanFetchOpenPlans(Nullable<int> customerID, Nullable<int> locationID)
        {
            return this.RALDERIA_dorvilor_Entities_Instance.dorvilor_spWagonYardBayPlanFetchOpenPlans(customerID, locationID);
        }


        /// <summary>
        /// Insert wrappers in this class return a nullable decimal, while the update, lock and bulk
        /// wrappers return a nullable int, so callers reading the single value must convert
        /// according to each wrapper's type.
        /// </summary>
        public ObjectResult<Nullable<decimal>> dorvilor_spWagonYardBayPlanInsert(Nullable<int> customerID, Nullable<int> locationID, Nullable<int> createdByUserID)
        {
            return this.RALDERIA_dorvilor_Entities_Instance.dorvilor_spWagonYardBayPlanInsert(customerID, locationID, createdByUserID);
        }


        /// <summary>
        /// Needs both the plan ID and the locking user ID; both are nullable and forwarded as they
        /// are, with no check here.
        /// </summary>
        public ObjectResult<Nullable<int>> dorvilor_spWagonYardBayPlanLockById(Nullable<int> wagonYardBayPlanID, Nullable<int> lockedByUserID)
        {
            return this.RALDERIA_dorvilor_Entities_Instance.dorvilor_spWagonYardBayPlanLockById(wagonYardBayPlanID, lockedByUserID);
        }


        /// <summary>
        /// The vehicle IDs travel as one string, so this wrapper neither splits nor validates them;
        /// an empty string is passed through like any other.
        /// </summary>
        public ObjectResult<Nullable<int>> dorvilor_spWagonYardBayPlanVehicleBulkInsert(Nullable<int> wagonYardBayPlanID, string vehicleIDList)
        {
            return this.RALDERIA_dorvilor_Entities_Instance.dorvilor_spWagonYardBayPlanVehicleBulkInsert(wagonYardBayPlanID, vehicleIDList);
        }


        public ObjectResult<dorvilor_spWagonYardPlanFetchDetailsForSheetByPlanID_Result> dorvilor_spWagonYardPlanFetchDetailsForSheetByPlanID(Nullable<int> wagonPlanID)
        {
            return this.RALDERIA_dorvilor_Entities_Instance.dorvilor_spWagonYardPlanFetchDetailsForSheetByPlanID(wagonPlanID);
        }


        public ObjectResult<dorvilor_spWagonYardPlanFetchByID_Result> dorvilor_spWagonYardPlanFetchByID(Nullable<int> planID)
        {
            return this.RALDERIA_dorvilor_Entities_Instance.dorvilor_spWagonYardPlanFetchByID(planID);
        }


        /// <summary>
        /// Fourteen positional arguments are forwarded in declaration order; several share a type
        /// (the deck heights, park orders and dimensions), so swapping two at a call site still
        /// compiles. The parameter names are kept as spelled, including parkORderBayDest.
        /// </summary>
        public ObjectResult<Nullable<int>> dorvilor_spWagonYardBayPlanVehicleUpdateByVIN(string vIN, Nullable<int> planID, string prefDeck, Nullable<int> deckHt, Nullable<int> wagonNumber, string deckLetter, Nullable<int> deckHt2, Nullable<int> parkOrderOrigin, string parkOrderBayOrig, Nullable<int> parkOrderDest, string parkORderBayDest, Nullable<int> length, Nullable<int> width, Nullable<int> height)
        {
            return this.RALDERIA_dorvilor_Entities_Instance.dorvilor_spWagonYardBayPlanVehicleUpdateByVIN(vIN, planID, prefDeck, deckHt, wagonNumber, deckLetter, deckHt2, parkOrderOrigin, parkOrderBayOrig, parkOrderDest, parkORderBayDest, length, width, height);
        }


        /// <summary>
        /// The result type has no schema prefix, unlike its neighbours, but the call still runs on
        /// the dorvilor context.
        /// </summary>
        public ObjectResult<spPODStatusReport_Result> dorvilor_spPODStatusReport(Nullable<int> rakeID, Nullable<global::System.DateTime> startDepartureDate, Nullable<global::System.DateTime> endDeparturelDate, Nullable<global::System.DateTime> systemStart, Nullable<global::System.DateTime> systemEnd, string vinList)
        {
            return this.RALDERIA_dorvilor_Entities_Instance.dorvilor_spPODStatusReport(rakeID, startDepartureDate, endDeparturelDate, systemStart, systemEnd, vinList);
        }


        /// <summary>
        /// Takes a departure date range together with carrier, customer and location IDs, all
        /// nullable and forwarded without checks.
        /// </summary>
        public ObjectResult<dorvilor_spTransportationJobOrderDetailsFetchByCarrierLocationCustomerDepartureRange_Result> dorvilor_spTransportationJobOrderDetailsFetchByCarrierLocationCustomerDepartureRange(Nullable<int> carrierID, Nullable<int> customerID, Nullable<int> locationID, Nullable<global::System.DateTime> departureRangeStart, Nullable<global::System.DateTime> departureRangeEnd)
        {
            return this.RALDERIA_dorvilor_Entities_Instance.dorvilor_spTransportationJobOrderDetailsFetchByCarrierLocationCustomerDepartureRange(carrierID, customerID, locationID, departureRangeStart, departureRangeEnd);
        }

        #endregion


        #region RALDERIA_cas_Entities Methods


        /// <summary>
        /// Each wrapper in this region forwards to the cas context, which the first such call
        /// creates and gives the shared timeout if one is set.
        /// </summary>
        public ObjectResult<cas_spProductionHoldCodeFetchActive_Result> cas_spProductionHoldCodeFetchActive()
        {
            return this.RALDERIA_cas_Entities_Instance.cas_spProductionHoldCodeFetchActive();
        }


        public ObjectResult<cas_spProductionHoldCodeFetchByID_Result> cas_spProductionHoldCodeFetchByID(Nullable<int> iD)
        {
            return this.RALDERIA_cas_Entities_Instance.cas_spProductionHoldCodeFetchByID(iD);
        }


        /// <summary>
        /// The close date is supplied by the caller rather than taken from the clock here, so a
        /// null date is forwarded as null.
        /// </summary>
        public ObjectResult<Nullable<int>> cas_spProductionHoldCodeCloseByID(Nullable<int> iD, Nullable<int> modifiedByUserID, Nullable<global::System.DateTime> closeDate)
        {
            return this.RALDERIA_cas_Entities_Instance.cas_spProductionHoldCodeCloseByID(iD, modifiedByUserID, closeDate);
        }


        /// <summary>
        /// Returns a nullable decimal like the other insert wrappers; the begin and end dates and
        /// the origin plant location are forwarded exactly as passed.
        /// </summary>
        public ObjectResult<Nullable<decimal>> cas_spProductionHoldCodeInsert(string productionHoldCode, string description, string nTCAccountCrossCharge, Nullable<global::System.DateTime> holdBeginDate, Nullable<global::System.DateTime> holdEndDate, string distributionList, Nullable<int> createdByUserID, Nullable<int> originPlantLocationID)
        {
            return this.RALDERIA_cas_Entities_Instance.cas_spProductionHoldCodeInsert(productionHoldCode, description, nTCAccountCrossCharge, holdBeginDate, holdEndDate, distributionList, createdByUserID, originPlantLocationID);
        }


        /// <summary>
        /// Unlike the insert, this update takes no hold end date or origin plant location, so only
        /// the listed fields are sent.
        /// </summary>
        public ObjectResult<Nullable<int>> cas_spProductionHoldCodeUpdateByID(Nullable<int> iD, string description, string nTCAccountCrossCharge, string distributionList, Nullable<int> modifiedByUserID, Nullable<global::System.DateTime> holdBeginDate)
        {
            return this.RALDERIA_cas_Entities_Instance.cas_spProductionHoldCodeUpdateByID(iD, description, nTCAccountCrossCharge, distributionList, modifiedByUserID, holdBeginDate);
        }
        /// <summary>
        /// Every filter is nullable or a string, and null values are forwarded unchanged; how a
        /// missing filter affects the search is decided by the context method, not here.
        /// </summary>
        public ObjectResult<cas_spProductionHoldCodeSearch_Result> cas_spProductionHoldCodeSearch(Nullable<global::System.DateTime> rangeStart, Nullable<global::System.DateTime> rangeEnd, string holdNumber, string nTCAccount, string recipient, Nullable<int> originPlantLocationID)
        {
            return this.RALDERIA_cas_Entities_Instance.cas_spProductionHoldCodeSearch(rangeStart, rangeEnd, holdNumber, nTCAccount, recipient, originPlantLocationID);
        }


        /// <summary>
        /// The disable call records the user who disabled, while the matching enable call below
        /// takes only the company ID.
        /// </summary>
        public ObjectResult<Nullable<int>> cas_spReworkCompanyDisableByID(Nullable<int> reworkCompanyID, Nullable<int> disabledByUserID)
        {
            return this.RALDERIA_cas_Entities_Instance.cas_spReworkCompanyDisableByID(reworkCompanyID, disabledByUserID);
        }


        public ObjectResult<cas_spReworkCompanyFetchByID_Result> cas_spReworkCompanyFetchByID(Nullable<int> reworkCompanyID)
        {
            return this.RALDERIA_cas_Entities_Instance.cas_spReworkCompanyFetchByID(reworkCompanyID);
        }


        public ObjectResult<Nullable<decimal>> cas_spReworkCompanyInsert(string companyName, Nullable<int> createdByUserID, Nullable<int> customerID)
        {
            return this.RALDERIA_cas_Entities_Instance.cas_spReworkCompanyInsert(companyName, createdByUserID, customerID);
        }


        /// <summary>
        /// Only the company name is sent; the customer given at insert is not part of this update.
        /// </summary>
        public ObjectResult<Nullable<int>> cas_spReworkCompanyUpdateByID(Nullable<int> reworkCompanyID, string companyName)
        {
            return this.RALDERIA_cas_Entities_Instance.cas_spReworkCompanyUpdateByID(reworkCompanyID, companyName);
        }


        public ObjectResult<cas_spReworkCompanyFetchAll_Result> cas_spReworkCompanyFetchAll()
        {
            return this.RALDERIA_cas_Entities_Instance.cas_spReworkCompanyFetchAll();
        }


        /// <summary>
        /// Date range and origin plant location are forwarded unchanged; whether the range ends are
        /// inclusive is not decided here.
        /// </summary>
        public ObjectResult<cas_spRPTVINScannedByRangeAndHoldCode_Result> cas_spRPTVINScannedByRangeAndHoldCode(Nullable<global::System.DateTime> beginDate, Nullable<global::System.DateTime> endDate, Nullable<int> originPlantLocationID)
        {
            return this.RALDERIA_cas_Entities_Instance.cas_spRPTVINScannedByRangeAndHoldCode(beginDate, endDate, originPlantLocationID);
        }


        public ObjectResult<Nullable<int>> cas_spReworkCompanyEnableByID(Nullable<int> reworkCompanyID)
        {
            return this.RALDERIA_cas_Entities_Instance.cas_spReworkCompanyEnableByID(reworkCompanyID);
        }


        /// <summary>
        /// The nullable flag is passed as is, so null, false and true each reach the context as
        /// distinct values.
        /// </summary>
        public ObjectResult<cas_spProductionHoldStatusFetch_Result> cas_spProductionHoldStatusFetch(Nullable<bool> showInactive)
        {
            return this.RALDERIA_cas_Entities_Instance.cas_spProductionHoldStatusFetch(showInactive);
        }


        public ObjectResult<cas_spProductionHoldStatusFetchByID_Result> cas_spProductionHoldStatusFetchByID(Nullable<int> iD)
        {
            return this.RALDERIA_cas_Entities_Instance.cas_spProductionHoldStatusFetchByID(iD);
        }


        /// <summary>
        /// The hold status insert returns a nullable decimal, matching the other insert wrappers
        /// rather than the nullable int of the update and disable calls.
        /// </summary>
        public ObjectResult<Nullable<decimal>> cas_spProductionHoldStatusInsert(string holdStatusCode, string description, Nullable<int> createdByUserID, Nullable<int> customerID)
        {
            return this.RALDERIA_cas_Entities_Instance.cas_spProductionHoldStatusInsert(holdStatusCode, description, createdByUserID, customerID);
        }


        /// <summary>
        /// The ID comes last here, after the code and description, unlike the fetch and disable
        /// calls where it is the first argument.
        /// </summary>
        public ObjectResult<Nullable<int>> cas_spProductionHoldStatusUpdateByID(string holdStatusCode, string description, Nullable<int> iD)
        {
            return this.RALDERIA_cas_Entities_Instance.cas_spProductionHoldStatusUpdateByID(holdStatusCode, description, iD);
        }


        public ObjectResult<Nullable<int>> cas_spProductionHoldStatusDisableByID(Nullable<int> iD, Nullable<int> disabledByUserID)
        {
            return this.RALDERIA_cas_Entities_Instance.cas_spProductionHoldStatusDisableByID(iD, disabledByUserID);
        }


        /// <summary>
        /// Forms a pair with cas_spRPTVINHoldScannedButNotExpected: both take the same hold code
        /// and origin plant location and differ only in the call they reach.
        /// </summary>
        public ObjectResult<cas_spRPTVINHoldExpectedButNotScanned_Result> cas_spRPTVINHoldExpectedButNotScanned(string holdCode, Nullable<int> originPlantLocationID)
        {
            return this.RALDERIA_cas_Entities_Instance.cas_spRPTVINHoldExpectedButNotScanned(holdCode, originPlantLocationID);
        }


        public ObjectResult<cas_spRPTVINHoldScannedButNotExpected_Result> cas_spRPTVINHoldScannedButNotExpected(string holdCode, Nullable<int> originPlantLocationID)
        {
            return this.RALDERIA_cas_Entities_Instance.cas_spRPTVINHoldScannedButNotExpected(holdCode, originPlantLocationID);
        }


        /// <summary>
        /// Links a vehicle to a hold code, a hold status and a rework company in one call; all
        /// seven arguments are forwarded in this order without checks.
        /// </summary>
        public ObjectResult<Nullable<decimal>> cas_spVehicleProductionHoldCodeInsert(Nullable<int> vehicleID, Nullable<int> productionHoldCodeID, Nullable<int> productionHoldStatusID, Nullable<int> reworkCompanyID, Nullable<int> vehicleEventID, string releaseAuthorizationName, Nullable<int> locationID)
        {
            return this.RALDERIA_cas_Entities_Instance.cas_spVehicleProductionHoldCodeInsert(vehicleID, productionHoldCodeID, productionHoldStatusID, reworkCompanyID, vehicleEventID, releaseAuthorizationName, locationID);
        }


        /// <summary>
        /// Mirrors the disable call above but takes no user ID, so nothing here records who
        /// re-enabled the status.
        /// </summary>
        public ObjectResult<Nullable<int>> cas_spProductionHoldStatusEnableByID(Nullable<int> iD)
        {
            return this.RALDERIA_cas_Entities_Instance.cas_spProductionHoldStatusEnableByID(iD);
        }

        #endregion
    }
}

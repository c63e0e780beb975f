namespace Melsabex.RALDERIA.EltaVik.EDI.Entity {
    
    public class export_spTALRATRO902VehicleDispatchTruckStageSelectByBatchID_Result {
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private int _fdStageID;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Nullable<int> _fdHeaderStageID;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdActionCode;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdCDLCode;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdDispatchingSCAC;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdLoadNumber;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdTractorIdentifierOrContainerNumber;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdTrailerIdentifier;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdDate;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdTime;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdTotalVehicles;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdTotalGMAssignedVehicles;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdSCACCode;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdPayDeliveringCarrierIndicator;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdVIN;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdDestinationCDL;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdSellingDivision;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdDealerCode;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdCarrierConvenienceDestination;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdFreightBillNumber;

        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdCarrierRouteOverrideIndicator;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Nullable<int> _fdEDIBatchID;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Nullable<System.DateTime> _fdCreateDate;
        
        public int fdStageID {
            get {
                return this._fdStageID;
            }
            set {
                this._fdStageID = value;
            }
        }
        
        public System.Nullable<int> fdHeaderStageID {
            get {
                return this._fdHeaderStageID;
            }
            set {
                this._fdHeaderStageID = value;
            }
        }
        
        public string fdActionCode {
            get {
                return this._fdActionCode;
            }
            set {
                this._fdActionCode = value;
            }
        }
        
        public string fdCDLCode {
            get {
                return this._fdCDLCode;
            }
            set {
                this._fdCDLCode = value;
            }
        }
        
        public string fdDispatchingSCAC {
            get {
                return this._fdDispatchingSCAC;
            }
            set {
                this._fdDispatchingSCAC = value;
            }
        }
        
        public string fdLoadNumber {
            get {
                return this._fdLoadNumber;
            }
            set {
                this._fdLoadNumber = value;
            }
        }
        
        public string fdTractorIdentifierOrContainerNumber {
            get {
                return this._fdTractorIdentifierOrContainerNumber;
            }
            set {
                this._fdTractorIdentifierOrContainerNumber = value;
            }
        }
        
        public string fdTrailerIdentifier {
            get {
                return this._fdTrailerIdentifier;
            }
            set {
                this._fdTrailerIdentifier = value;
            }
        }
        
        public string fdDate {
            get {
                return this._fdDate;
            }
            set {
                this._fdDate = value;
            }
        }
        
        public string fdTime {
            get {
                return this._fdTime;
            }
            set {
                this._fdTime = value;
            }
        }
        
        public string fdTotalVehicles {
            get {
                return this._fdTotalVehicles;
            }
            set {
                this._fdTotalVehicles = value;
            }
        }
        
        public string fdTotalGMAssignedVehicles {
            get {
                return this._fdTotalGMAssignedVehicles;
            }
            set {
                this._fdTotalGMAssignedVehicles = value;
            }
        }
        
        public string fdSCACCode {
            get {
                return this._fdSCACCode;
            }
            set {
                this._fdSCACCode = value;
            }
        }
        
        public string fdPayDeliveringCarrierIndicator {
            get {
                return this._fdPayDeliveringCarrierIndicator;
            }
            set {
                this._fdPayDeliveringCarrierIndicator = value;
            }
        }
        
        public string fdVIN {
            get {
                return this._fdVIN;
            }
            set {
                this._fdVIN = value;
            }
        }
        
        public string fdDestinationCDL {
            get {
                return this._fdDestinationCDL;
            }
            set {
                this._fdDestinationCDL = value;
            }
        }
        
        public string fdSellingDivision {
            get {
                return this._fdSellingDivision;
            }
            set {
                this._fdSellingDivision = value;
            }
        }
        
        public string fdDealerCode {
            get {
                return this._fdDealerCode;
            }
            set {
                this._fdDealerCode = value;
            }
        }
        
        public string fdCarrierConvenienceDestination {
            get {
                return this._fdCarrierConvenienceDestination;
            }
            set {
                this._fdCarrierConvenienceDestination = value;
            }
        }
        
        public string fdFreightBillNumber {
            get {
                return this._fdFreightBillNumber;
            }
            set {
                this._fdFreightBillNumber = value;
            }
        }
        
        public string fdCarrierRouteOverrideIndicator {
            get {
                return this._fdCarrierRouteOverrideIndicator;
            }
            set {
                this._fdCarrierRouteOverrideIndicator = value;
            }
        }
        
        public System.Nullable<int> fdEDIBatchID {
            get {
                return this._fdEDIBatchID;
            }
            set {
                this._fdEDIBatchID = value;
            }
        }
        
        public System.Nullable<System.DateTime> fdCreateDate {
            get {
                return this._fdCreateDate;
            }
            set {
                this._fdCreateDate = value;
            }
        }
    }
}

namespace Melsabex.RALDERIA.EltaVik.EDI.Entity {
    
    public class export_spTALRATRO906VehicleDeliveryRailStageSelectByBatchID_Result {
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private int _fdStageID;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Nullable<int> _fdHeaderStageID;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdActionCode;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdCDLCode;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdYear;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdCarrierReferenceNumber;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdRailcarNumber;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdRailCarType;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdRouteCode;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdDate;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdTime;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdTotalVehicles;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdTotalGMAssignedVehicles;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdVIN;
        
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
        
        public string fdYear {
            get {
                return this._fdYear;
            }
            set {
                this._fdYear = value;
            }
        }
        
        public string fdCarrierReferenceNumber {
            get {
                return this._fdCarrierReferenceNumber;
            }
            set {
                this._fdCarrierReferenceNumber = value;
            }
        }
        
        public string fdRailcarNumber {
            get {
                return this._fdRailcarNumber;
            }
            set {
                this._fdRailcarNumber = value;
            }
        }
        
        public string fdRailCarType {
            get {
                return this._fdRailCarType;
            }
            set {
                this._fdRailCarType = value;
            }
        }
        
        public string fdRouteCode {
            get {
                return this._fdRouteCode;
            }
            set {
                this._fdRouteCode = value;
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
        
        public string fdVIN {
            get {
                return this._fdVIN;
            }
            set {
                this._fdVIN = value;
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

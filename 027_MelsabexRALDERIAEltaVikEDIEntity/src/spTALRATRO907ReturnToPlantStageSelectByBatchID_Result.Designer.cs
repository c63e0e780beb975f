namespace Melsabex.RALDERIA.EltaVik.EDI.Entity {
    
    public class export_spTALRATRO907ReturnToPlantStageSelectByBatchID_Result {
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private int _fdStageID;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Nullable<int> _fdHeaderStageID;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdSCAC;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdCDL;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdVIN;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdDate;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdTime;
        
        [global::System.Diagnostics.DebuggerBrowsableAttribute(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        private string _fdReasonCode;
        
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
        
        public string fdSCAC {
            get {
                return this._fdSCAC;
            }
            set {
                this._fdSCAC = value;
            }
        }
        
        public string fdCDL {
            get {
                return this._fdCDL;
            }
            set {
                this._fdCDL = value;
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
        
        public string fdReasonCode {
            get {
                return this._fdReasonCode;
            }
            set {
                this._fdReasonCode = value;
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

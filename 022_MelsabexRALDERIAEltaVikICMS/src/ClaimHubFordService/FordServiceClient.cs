namespace Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService
{
    using System.Runtime.Serialization;
    using System.ServiceModel;
    using System.Threading.Tasks;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ServiceModel.ServiceContractAttribute(ConfigurationName="ClaimHubFordService.IFordService")]
    public interface IFordService
    {
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IFordService/Echo", ReplyAction="http://tempuri.org/IFordService/EchoResponse")]
        Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.stringPayload Echo(string s);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IFordService/Echo", ReplyAction="http://tempuri.org/IFordService/EchoResponse")]
        System.Threading.Tasks.Task<Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.stringPayload> EchoAsync(string s);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IFordService/AddVIN", ReplyAction="http://tempuri.org/IFordService/AddVINResponse")]
        Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.guidPayload AddVIN(Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.VINInfo v);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IFordService/AddVIN", ReplyAction="http://tempuri.org/IFordService/AddVINResponse")]
        System.Threading.Tasks.Task<Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.guidPayload> AddVINAsync(Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.VINInfo v);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IFordService/UpdateVIN", ReplyAction="http://tempuri.org/IFordService/UpdateVINResponse")]
        Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.guidPayload UpdateVIN(Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.VINInfo v);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IFordService/UpdateVIN", ReplyAction="http://tempuri.org/IFordService/UpdateVINResponse")]
        System.Threading.Tasks.Task<Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.guidPayload> UpdateVINAsync(Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.VINInfo v);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IFordService/CloseVIN", ReplyAction="http://tempuri.org/IFordService/CloseVINResponse")]
        Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.stringPayload CloseVIN(Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.VINInfo v);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IFordService/CloseVIN", ReplyAction="http://tempuri.org/IFordService/CloseVINResponse")]
        System.Threading.Tasks.Task<Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.stringPayload> CloseVINAsync(Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.VINInfo v);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IFordService/PollVIN", ReplyAction="http://tempuri.org/IFordService/PollVINResponse")]
        Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.VINInfoPayload PollVIN(Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.VINInfo v);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://tempuri.org/IFordService/PollVIN", ReplyAction="http://tempuri.org/IFordService/PollVINResponse")]
        System.Threading.Tasks.Task<Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.VINInfoPayload> PollVINAsync(Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.VINInfo v);
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="ReturnCode", Namespace="http://schemas.datacontract.org/2004/07/")]
    public enum ReturnCode : int
    {
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        OK = 0,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        GENERIC_ERROR = -1,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        INVALID_USERNAME_OR_PASSWORD = -2,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        VALIDATION_ERROR_DVOVEHICLEID_IS_INVALID = -200,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        VALIDATION_ERROR_VASCORCLAIMNUMBER_CANNOT_BE_BLANK = -201,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        VALIDATION_ERROR_RAILRAMPCODE_CANNOT_BE_BLANK = -202,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        VALIDATION_ERROR_RAILRAMPCODE_MUST_BE_LESS_THAN_OR_EQUAL_TO_5_CHARACTERS = -203,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        VALIDATION_ERROR_RAILRAMP_CANNOT_BE_BLANK = -204,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        VALIDATION_ERROR_RAILRAMPSTATE_CANNOT_BE_BLANK = -205,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        VALIDATION_ERROR_VIN_CANNOT_BE_BLANK = -206,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        VALIDATION_ERROR_VIN_IS_NOT_17_CHARS_IN_LENGTH = -207,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        VALIDATION_ERROR_YEAR_CANNOT_BE_BLANK = -208,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        VALIDATION_ERROR_MAKE_CANNOT_BE_BLANK = -209,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        VALIDATION_ERROR_MODEL_CANNOT_BE_BLANK = -210,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        VALIDATION_ERROR_COLOR_CANNOT_BE_BLANK = -211,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        VALIDATION_ERROR_VEHICLELOCATIONNAME_CANNOT_BE_BLANK = -212,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        VALIDATION_ERROR_VEHICLEADDRESS1_CANNOT_BE_BLANK = -213,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        VALIDATION_ERROR_VEHICLELOCATIONADDRESS2_CANNOT_BE_BLANK = -214,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        VALIDATION_ERROR_VEHICLELOCATIONCITY_CANNOT_BE_BLANK = -215,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        VALIDATION_ERROR_VEHICLELOCATIONSTATE_CANNOT_BE_BLANK = -216,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        VALIDATION_ERROR_VEHICLELOCATIONZIP_CANNOT_BE_BLANK = -217,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        VALIDATION_ERROR_DATEOFLOSS_IS_NOT_A_DATE = -218,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        VALIDATION_ERROR_DAMAGEDESCRIPTIONAPPARENTCAUSE_CANNOT_BE_BLANK = -219,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        VALIDATION_ERROR_VEHICLELOCATIONZIP_IS_INVALID = -220,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        VALIDATION_ERROR_VEHICLELOCATIONSTATE_IS_INVALID = -221,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        VALIDATION_ERROR_YEAR_IS_NOT_NUMERIC = -224,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        VALIDATION_ERROR_INITIALINSPECTIONREQUESTED_IS_NOT_A_DATE = -225,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        VALIDATION_ERROR_VIN_PASSED_IN_DOES_NOT_MATCH_EXISTING_VIN = -226,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        VALIDATION_ERROR_MISSING_ASSIGNMENTVASCOR_RECORD = -227,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        VALIDATION_ERROR_DVOVEHICLEID_PASSED_IN_DOES_NOT_MATCH_EXISTING_DVOVEHICLEID = -228,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        VALIDATION_ERROR_VASCORCLAIMNUMBER_PASSED_IN_DOES_NOT_MATCH_EXISTING_VASCORCLAIMNUMBER = -229,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        VALIDATION_ERROR_YEAR_IS_INVALID = -330,
        
        [System.Runtime.Serialization.EnumMemberAttribute()]
        ASSIGNMENTGUID_NOT_FOUND = -250,
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="VINInfo", Namespace="http://schemas.datacontract.org/2004/07/")]
    public partial class VINInfo
    {
        [DataMember] public string UserName { get; set; }
        [DataMember] public string Password { get; set; }
        [DataMember] public int DVOVehicleID { get; set; }
        [DataMember] public System.DateTime InitialInspectionRequested { get; set; }
        [DataMember] public string DamageCategory { get; set; }
        [DataMember] public string RepairsAuthorizedBy { get; set; }
        [DataMember] public System.DateTime InspectedDate { get; set; }
        [DataMember] public double InitialTotalEstimate { get; set; }
        [DataMember] public double InitialDisclosableDamage { get; set; }
        [DataMember] public string RepairingDealer { get; set; }
        [DataMember] public string RailRampCode { get; set; }
        [DataMember] public string RailRampLocation { get; set; }
        [DataMember] public string RailRampState { get; set; }
        [DataMember] public string VIN { get; set; }
        [DataMember] public string Year { get; set; }
        [DataMember] public string Make { get; set; }
        [DataMember] public string Model { get; set; }
        [DataMember] public string Color { get; set; }
        [DataMember] public string VehicleLocationName { get; set; }
        [DataMember] public string VehicleLocationAddress1 { get; set; }
        [DataMember] public string VehicleLocationAddress2 { get; set; }
        [DataMember] public string VehicleLocationCity { get; set; }
        [DataMember] public string VehicleLocationState { get; set; }
        [DataMember] public string VehicleLocationZip { get; set; }
        [DataMember] public string MelsabexClaimNumber { get; set; }
        [DataMember] public System.DateTime DateOfLoss { get; set; }
        [DataMember] public string DamageDescriptionApparentCause { get; set; }
        [DataMember] public string PostRepairSignOffPerson { get; set; }
        [DataMember] public System.DateTime CompletedDate { get; set; }
        [DataMember] public string RepairInspectionNotes { get; set; }
        [DataMember] public System.Guid ClaimHubAssignmentGUID { get; set; }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="stringPayload", Namespace="http://schemas.datacontract.org/2004/07/")]
    public partial class stringPayload
    {
        [DataMember] public Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.ReturnCode Status { get; set; }
        [DataMember] public string Message { get; set; }
        [DataMember] public string Value { get; set; }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="guidPayload", Namespace="http://schemas.datacontract.org/2004/07/")]
    public partial class guidPayload
    {
        [DataMember] public Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.ReturnCode Status { get; set; }
        [DataMember] public string Message { get; set; }
        [DataMember] public System.Guid Value { get; set; }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="VINInfoPayload", Namespace="http://schemas.datacontract.org/2004/07/")]
    public partial class VINInfoPayload
    {
        [DataMember] public Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.ReturnCode Status { get; set; }
        [DataMember] public string Message { get; set; }
        [DataMember] public Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.VINInfo Value { get; set; }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    public partial class FordServiceClient : System.ServiceModel.ClientBase<Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.IFordService>, Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.IFordService
    {
        // The endpoint comes from the <client> entry for contract ClaimHubFordService.IFordService in the configuration.
        public FordServiceClient()
        {
        }
        
        public Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.stringPayload Echo(string s) { return base.Channel.Echo(s); }
        
        public System.Threading.Tasks.Task<Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.stringPayload> EchoAsync(string s) { return base.Channel.EchoAsync(s); }
        
        public Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.guidPayload AddVIN(Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.VINInfo v) { return base.Channel.AddVIN(v); }
        
        public System.Threading.Tasks.Task<Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.guidPayload> AddVINAsync(Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.VINInfo v) { return base.Channel.AddVINAsync(v); }
        
        public Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.guidPayload UpdateVIN(Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.VINInfo v) { return base.Channel.UpdateVIN(v); }
        
        public System.Threading.Tasks.Task<Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.guidPayload> UpdateVINAsync(Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.VINInfo v) { return base.Channel.UpdateVINAsync(v); }
        
        public Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.stringPayload CloseVIN(Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.VINInfo v) { return base.Channel.CloseVIN(v); }
        
        public System.Threading.Tasks.Task<Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.stringPayload> CloseVINAsync(Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.VINInfo v) { return base.Channel.CloseVINAsync(v); }
        
        public Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.VINInfoPayload PollVIN(Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.VINInfo v) { return base.Channel.PollVIN(v); }
        
        public System.Threading.Tasks.Task<Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.VINInfoPayload> PollVINAsync(Melsabex.RALDERIA.EltaVik.ICMS.ClaimHubFordService.VINInfo v) { return base.Channel.PollVINAsync(v); }
    }
}

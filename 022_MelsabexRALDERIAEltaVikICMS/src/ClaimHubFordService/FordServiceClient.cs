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
}

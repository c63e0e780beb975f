''' <summary>
''' Every App name is looked up as a key under MELSABEX/Melsabex.Data, and as that key plus "Encrypt",
''' so each value here must match the config key exactly. No value should end in "ENC", since
''' GetConStr decrypts any such name.
''' </summary>
Public Module Constants

    Public Const SQLDATA_EDIFVSCMS As String = "EDIFVSCMS"
    Public Const SQLDATA_EDI As String = "EDI"
    Public Const SQLDATA_RALDERIA As String = "RALDERIA"
    Public Const SQLDATA_POVFVSCMS As String = "POVFVSCMS" '*** Needed in DAPPER
    Public Const SQLDATA_EDILIMS As String = "EDILIMS"
    Public Const SQLDATA_EDIENTERPRISE As String = "EDIENTERPRISE" '*** Needged in REPORTS
    ''' <summary>
    ''' The key that is looked up is the value "Logistics", not the constant's name.
    ''' </summary>
    Public Const SQLDATA_LIMS As String = "Logistics"
	Public Const USAGE_ID_Stager As Integer = 31
    Public Const SQLDATA_YMS As String = "YMS"
    Public Const SQLDATA_IDM As String = "IDM"
    Public Const SQLDATA_POVIDM As String = "POVIDM" '*** Needed in DACS
    Public Const SQLDATA_EDIFVSCMS2005 As String = "EDIFVSCMS2005"
    Public Const SQLDATA_EDILIMS2005 As String = "EDILIMS2005"
    Public Const SQLDATA_EDIOMS As String = "EDIOMS"
    Public Const SQLDATA_EDICMS As String = "EDICMS"
    Public Const SQLDATA_EDIOMS2005 As String = "EDIOMS2005"
    Public Const SQLDATA_OMS As String = "OMS"
    Public Const SQLDATA_FVSCMSREPORTS As String = "FVSCMSREPORTS"
    Public Const IDMCOMPANYID_FORD As Int32 = 15
	Public Const IDMCOMPANYID_Talvedex As Int32 = 2
	Public Const IDMCOMPANYID_Selrozo As Int32 = 1
	Public Const IDMCOMPANYID_GM As Int32 = 17
    Public Const SQLDATA_EDIIDM As String = "EDIIDM"
    Public Const SQLDATA_FTP As String = "FTP"
    Public Const CASPER3 As String = "CASPER3"
    Public Const SQLDATA_LIMSINTEGRATION As String = "LIMSINTEGRATION"
    Public Const SQLDATA_TIMEZONE As String = "TIMEZONE"
	Public Const SQLDATA_SECURITYMANAGER As String = "SECURITYMANAGER"
	Public Const SQLDATA_LIMSUTILITIES As String = "LIMSUTILITIES"
	''' <summary>
	''' Cache keys are case sensitive, so this mixed-case value is its own entry.
	''' </summary>
	Public Const SQLDATA_EDIACCOUNTING As String = "EDIAccounting"


End Module

''' <summary>
''' GetData's result-set option for a connection opened now and handed on as an open SqlDataReader.
''' </summary>
Public Class OpenConnection
    Public Const Now As Integer = 2
End Class

Namespace Configuration

    ''' <summary>
    ''' The App names of the databases, as SqlData looks them up.
    ''' </summary>
    Public Class Databases
        Public Const RALDERIA As String = SQLDATA_RALDERIA
    End Class

End Namespace

''' <summary>
''' Data-source names passed as the first argument to SqlData calls.
''' </summary>
Public Class Constants

    Public Const SQL_APP_EO As String = "EnterpriseOptions"
    Public Const SQL_APP_CASPER As String = "Casper"

End Class

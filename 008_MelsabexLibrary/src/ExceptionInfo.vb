''' <summary>
''' An exception with the machine it came from and named pieces of context (request, session...).
''' </summary>
Public Class ExceptionInfo

    Private m_objException As Exception
    Private m_htbInfo As New Hashtable

    Public MachineName As String = Environment.MachineName

    Public Sub New(ByVal objException As Exception)
        m_objException = objException
    End Sub

    Public Sub AddInfo(ByVal strName As String, ByVal objInfo As Object)
        m_htbInfo(strName) = objInfo
    End Sub

End Class

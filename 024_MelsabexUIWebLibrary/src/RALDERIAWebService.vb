' Supplies the inherited web service base with its application code, log path and notification
' list, and reads other keys from the same section. Services can report results as DataSets: one
' helper builds a DataSet holding a single message. Another builds an Exception table, and
' AppendExceptionToDataSet adds that table or extends it with one row per reported error.
Imports Melsabex.Library
''' <summary>
''' Base for web services, reading settings from the same MELSABEX/Melsabex.RALDERIA section as the RALDERIA
''' pages.
''' </summary>
Public Class RALDERIAWebService
    Inherits WebService
#Region "Constructors"
#End Region
#Region "Protected Members"
#End Region
#Region "Privates"
    Private m_strAppConfig As String = "MELSABEX/Melsabex.RALDERIA"
#End Region
#Region "Properties"
    Protected Overrides ReadOnly Property ApplicationCode() As String
        Get
            Return Config.GetConfig(Me.m_strAppConfig, "ApplicationCode", True)
        End Get
    End Property
    Protected Overrides ReadOnly Property LogPath() As String
        Get
            Return Config.GetConfig(Me.m_strAppConfig, "ErrorLogPath", True)
        End Get
    End Property
    Protected Overrides ReadOnly Property ErrorNotificationList() As String
        Get
            Return Config.GetConfigEx(Me.m_strAppConfig, "ErrorNotificationList", False)
        End Get
    End Property
#End Region
#Region "Subs"
#End Region
#Region "Functions"
    Protected Overloads Function AppSettings(ByVal strKey As String) As String
        Return Config.GetConfigEx(Me.m_strAppConfig, strKey, False)
    End Function
    ''' <summary>
    ''' For the strMessage Saved, the result is a DataSet named WebServiceResult with one table,
    ''' WebServiceMessage, which holds a single Message row containing Saved.
    ''' </summary>
    Public Function GetDataSetWithMessage(ByVal strMessage As String, Optional ByVal strDataSetName As String = "WebServiceResult") As DataSet
        Using dstReturn As New DataSet(strDataSetName)
            dstReturn.Tables.Add("WebServiceMessage")
            Using dtbMessage As DataTable = dstReturn.Tables("WebServiceMessage")
                dtbMessage.Columns.Add(New DataColumn("Message", GetType(String)))
                Dim drwMessage As DataRow
                drwMessage = dtbMessage.NewRow
                drwMessage("Message") = strMessage
                dtbMessage.Rows.Add(drwMessage)
                Return dstReturn
            End Using
        End Using
    End Function
    Public Function GetExceptionTable(ByVal strExceptionMessage As String, ByVal ex As System.Exception)
        Using dtbException As New DataTable("Exception")
            dtbException.Columns.Add(New DataColumn("ExceptionMessage", GetType(String)))
            dtbException.Columns.Add(New DataColumn("Exception", GetType(String)))
            Dim nrwException As DataRow = dtbException.NewRow
            ' If with two operands returns strExceptionMessage unless it is Nothing, and otherwise
            ' falls back to ex.Message; an empty string is kept as it is.
            nrwException("ExceptionMessage") = If(strExceptionMessage, If(IsNothing(ex), Nothing, ex.Message))
            nrwException("Exception") = If(IsNothing(ex), Nothing, ex.ToString)
            dtbException.Rows.Add(nrwException)
            GetExceptionTable = dtbException
        End Using
    End Function
    ''' <summary>
    ''' Throws when there is neither a message nor an exception, or when no DataSet is given. The
    ''' first call adds a new Exception table, and later calls copy the new row into the existing
    ''' table, so two calls leave one table with two rows.
    ''' </summary>
    Public Sub AppendExceptionToDataSet(ByVal strMessage As String, ByVal ex As System.Exception, ByRef dstResult As DataSet)
        If (String.IsNullOrEmpty(strMessage) AndAlso IsNothing(ex)) OrElse IsNothing(dstResult) Then
            Throw New NullReferenceException("A required parameter was not provided.")
        End If
        If Not dstResult.Tables.Contains("Exception") Then
            dstResult.Tables.Add(GetExceptionTable(strMessage, ex))
        Else
            Using dtbException As DataTable = GetExceptionTable(strMessage, ex)
                Dim drwCurrent As DataRow = dtbException.Rows(0)
                dstResult.Tables("Exception").ImportRow(drwCurrent)
            End Using
        End If
    End Sub
#End Region
End Class

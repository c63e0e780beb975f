' Checks a location code against its qualifier code in the EnterpriseOptions data source. Validate
' sends both codes plus the caller's intLocationCodeID. It then overwrites that ByRef argument
' with the "@LocationCodeID" entry from RunSql's hashtable and returns False only when the value
' is -1.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Melsabex.Data

Public Class LocationCode

    Private Const APP_NAME As String = "EnterpriseOptions"

#Region " Validate "

    Public Function Validate(ByVal strLocationQualCode As String, _
                                            ByVal strLocationCode As String, _
                                            ByRef intLocationCodeID As Integer) As Boolean
        Dim hst As New Hashtable()
        Dim objData As SqlData = New SqlData
        Dim res As Hashtable

        Try
            hst.Add("@LocationQualCode", strLocationQualCode)
            hst.Add("@LocationCode", strLocationCode)
            hst.Add("@LocationCodeID", intLocationCodeID)

            res = SqlData.RunSql(APP_NAME, _
                                "spLocationCodeValidate", _
                                hst, _
                                CommandType.StoredProcedure)

            intLocationCodeID = CInt(res.Item("@LocationCodeID"))

            ' For example, 17 coming back gives True and leaves 17 in the caller's variable, while
            ' -1 gives False. A missing entry is Nothing, which CInt turns into 0, so it also
            ' gives True.
            If intLocationCodeID = -1 Then
                Validate = False
            Else
                Validate = True
            End If

        Finally
            ' res is still Nothing if RunSql throws, hence the check before clearing it.
            If Not hst Is Nothing Then
                hst.Clear()
            End If
            If Not res Is Nothing Then
                res.Clear()
            End If
        End Try

    End Function

#End Region

End Class

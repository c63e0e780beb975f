' Reads the header and detail rows of one EDI 924 import and stamps that header's imported date,
' all through APP_EDI.
Option Explicit On

Imports Melsabex.Data
Imports System.Data

Public Class ClaimEDI
    Public Const APP_RALDERIA As String = "RALDERIA"
    ''' <summary>
    ''' EDI import rows are read and updated through this separate connection name, not RALDERIA.
    ''' </summary>
    Public Const APP_EDI As String = "EDIFVSCMS"

    Public Shared Function FetchHeaders(intEDIImport924ClaimID As Integer) As DataSet
        Dim oParams As Hashtable
        oParams = New Hashtable()
        With oParams
            ' The argument named as a claim ID is sent as @EDIImport924HeaderID. FetchDetails and
            ' UpdateImportedDate send it under the same key.
            .Add("@EDIImport924HeaderID", intEDIImport924ClaimID)
        End With

        Return SqlData.GetDataSet(APP_EDI, "spSelectEDIImport924HeaderByEDIImport924ClaimID", oParams, CommandType.StoredProcedure)

    End Function

    Public Shared Function FetchDetails(intEDIImport924ClaimID As Integer) As DataSet
        Dim oParams As Hashtable
        oParams = New Hashtable()
        With oParams
            .Add("@EDIImport924HeaderID", intEDIImport924ClaimID)
        End With

        Return SqlData.GetDataSet(APP_EDI, "spSelectEDIImport924DetailByEDIImport924ClaimID", oParams, CommandType.StoredProcedure)

    End Function

    Public Shared Function UpdateImportedDate(intEDIImport924ClaimID As Integer) As Boolean
        Dim oParams As Hashtable
        oParams = New Hashtable()
        With oParams
            .Add("@EDIImport924HeaderID", intEDIImport924ClaimID)
        End With

        oParams = SqlData.RunSql(APP_EDI, "spUpdateEDIImport924HeaderImportedDate", oParams, CommandType.StoredProcedure)
        ' CType to Boolean gives False for a return value of 0 or a Nothing entry, and True for
        ' any other number.
        Return CType(oParams("@RETURN_VALUE"), Boolean)

    End Function

End Class

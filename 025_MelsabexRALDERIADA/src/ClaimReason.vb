' Maintains claim reasons, each tied to a reason type. Fetch lists the reasons of one type and
' FetchType lists the types. Update and Insert write a reason and return the procedure's return
' value.
Option Explicit On

Imports Melsabex.Data

Public Class ClaimReason
    Public Const APP_RALDERIA As String = "RALDERIA"

    Public Shared Function Fetch(ByVal intReasonType As Integer) As DataSet

        Dim oParams As Hashtable
        oParams = New Hashtable()
        With oParams
            .Add("@ClaimReasonTypeID", intReasonType)
        End With

        Return SqlData.GetDataSet(APP_RALDERIA, "spClaimReasonFetch", oParams, CommandType.StoredProcedure)

    End Function

    ''' <summary>
    ''' All three values are sent unchanged; no zero or empty input is mapped to NULL here.
    ''' </summary>
    Public Shared Function Update(intClaimReasonID As Integer, intClaimReasonTypeID As Integer, strDescription As String) As Integer
        Dim oParams As Hashtable
        oParams = New Hashtable()
        With oParams
            .Add("@ClaimReasonID", intClaimReasonID)
            .Add("@ClaimReasonTypeID", intClaimReasonTypeID)
            .Add("@Description", strDescription)
        End With

        Return CInt(SqlData.RunSql(APP_RALDERIA, "spClaimReasonUpdate", oParams, CommandType.StoredProcedure)("@RETURN_VALUE"))
    End Function

    Public Shared Function Insert(intClaimReasonTypeID As Integer, strDescription As String) As Integer
        Dim oParams As Hashtable
        oParams = New Hashtable()
        With oParams
            .Add("@ClaimReasonTypeID", intClaimReasonTypeID)
            .Add("@Description", strDescription)
        End With

        Return CInt(SqlData.RunSql(APP_RALDERIA, "spClaimReasonInsert", oParams, CommandType.StoredProcedure)("@RETURN_VALUE"))
    End Function

    ''' <summary>
    ''' Passes Nothing as the parameter table, so the procedure is called with no parameters.
    ''' </summary>
    Public Shared Function FetchType() As DataSet
        Return SqlData.GetDataSet(APP_RALDERIA, "spClaimReasonTypeFetch", Nothing, CommandType.StoredProcedure)
    End Function

End Class

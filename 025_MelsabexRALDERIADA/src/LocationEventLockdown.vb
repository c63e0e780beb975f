' Reads, creates and releases lockdowns that hold a location under a hold code, tying each one to
' the event and the optional customer request that started or ended it. Insert fills gaps before
' sending: a blank start date becomes the current time, a blank end date becomes a fixed timestamp
' string, and zero-valued optional IDs become DBNull. Release closes an existing lockdown by its
' ID and returns nothing.
Imports Melsabex.Data
Public Class LocationEventLockdown
    Protected Const APP_RALDERIA = "RALDERIA"

    Public Shared Function Fetch(ByVal intLocationID As Integer, ByVal intManufacturerID As Integer, Optional ByVal ReturnType As ResultSetType = ResultSetType.DataSet) As Object
        Dim hshParams As New Hashtable()

        ' Add parameters
        With hshParams
            .Add("@LocationID", intLocationID)
            .Add("@ManufacturerID", intManufacturerID)
        End With

        ' Return the specified result set.
        Return SqlData.GetData(APP_RALDERIA, "spLocationEventLockdownSelectByLocationID", hshParams, ReturnType, CommandType.StoredProcedure)
    End Function

    Public Shared Function Insert(ByVal intLocationID As Integer, _
        ByVal intHoldCodeID As Integer, _
        ByVal intLockdownEventID As Integer, _
        ByVal strScheduledStartDate As String, _
        ByVal strScheduledEndDate As String, _
        Optional ByVal intLockdownCustomerRequestID As Integer = 0, _
        Optional ByVal intReleaseEventID As Integer = 0, _
        Optional ByVal intReleaseCustomerRequestID As Integer = 0) As Integer

        Dim hshParams As New Hashtable()
        With hshParams
            .Add("@LocationID", intLocationID)
            .Add("@HoldCodeID", intHoldCodeID)
            .Add("@LockdownEventID", intLockdownEventID)
            ' Trim is called on both date strings, so neither may be Nothing; a blank or all-space
            ' start sends Now() as a DateTime, and any other string goes through as is.
            .Add("@ScheduledStartDate", IIf(strScheduledStartDate.Trim.Length = 0, Now(), strScheduledStartDate))
            .Add("@ScheduledEndDate", IIf(strScheduledEndDate.Trim.Length = 0, "2599-12-30 23:59:00", strScheduledEndDate))
            ' Each optional ID defaults to 0 and is sent as DBNull when 0; for example, Insert(5,
            ' 2, 9, "", "") sends NULL for all three request and release IDs.
            .Add("@LockdownCustomerRequestID", IIf(intLockdownCustomerRequestID = 0, DBNull.Value, intLockdownCustomerRequestID))
            .Add("@ReleaseEventID", IIf(intReleaseEventID = 0, DBNull.Value, intReleaseEventID))
            .Add("@ReleaseCustomerRequestID", IIf(intReleaseCustomerRequestID = 0, DBNull.Value, intReleaseCustomerRequestID))
        End With

        Return CType(SqlData.RunSql(APP_RALDERIA, "spLocationEventLockdownInsert", hshParams, CommandType.StoredProcedure)("@RETURN_VALUE"), Integer)
    End Function

    Public Shared Sub Release(ByVal intReleaseCustomerRequestID As Integer, _
        ByVal intReleaseEventID As Integer, _
        ByVal intLocationEventLockdownID As Integer, _
        ByVal strScheduledEndDate As String)

        Dim hshParams As New Hashtable()
        With hshParams
            ' Unlike Insert, these IDs are passed unchanged, so 0 reaches the procedure as 0
            ' rather than as NULL.
            .Add("@ReleaseCustomerRequestID", intReleaseCustomerRequestID)
            .Add("@ScheduledEndDate", IIf(strScheduledEndDate.Trim.Length = 0, Now(), strScheduledEndDate))
            .Add("@ReleaseEventID", intReleaseEventID)
            .Add("@LocationEventLockdownID", intLocationEventLockdownID)
        End With
        SqlData.RunSql(APP_RALDERIA, "spLocationEventLockdownRelease", hshParams, CommandType.StoredProcedure)

    End Sub

End Class

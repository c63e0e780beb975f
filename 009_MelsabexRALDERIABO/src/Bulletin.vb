' Passes hold operations through to the data-access layer. Per-vehicle holds are applied, released
' or rescheduled one DataTable row at a time, while location lockdowns and the bulk vehicle hold
' insert are single calls. The row-based methods read fixed column names, so callers must supply
' tables that have those columns. CStr and CInt throw when a used column holds DBNull.
Imports Melsabex.Data
Imports System.Data.SqlClient
Imports Melsabex.RALDERIA.DA
Imports Melsabex.Common
Imports Melsabex.Library

Public Class Bulletin

#Region " Methods "
    ''' <summary>
    ''' Each row becomes one VehicleHoldDetails.Insert carrying the row's scheduled dates, hold code
    ''' and lockdown customer request, tied to intVehicleEventID, with zeros in the remaining slots.
    ''' </summary>
    Public Overridable Sub ApplyHolds(ByVal intVehicleID As Integer, _
                                      ByVal dtbHoldCodes As DataTable, _
                                      ByVal intUserID As String, ByVal intVehicleEventID As Integer)
        Dim drwHoldCode As DataRow

        For Each drwHoldCode In dtbHoldCodes.Rows
            Melsabex.RALDERIA.DA.VehicleHoldDetails.Insert(intVehicleID, CStr(drwHoldCode.Item("fdScheduledStartDate")), CInt(drwHoldCode.Item("fdHoldCodeID")), CStr(drwHoldCode.Item("fdScheduledEndDate")), CInt(drwHoldCode.Item("fdLockdownCustomerRequestID")), 0, intVehicleEventID, 0, 0, 0, 0, 0)
        Next
    End Sub
    ''' <summary>
    ''' Shared: inserts a vehicle's holds in one data-access call, driven by location and
    ''' manufacturer instead of a table of hold codes.
    ''' </summary>
    Public Shared Sub ApplyHoldsPJJ(ByVal intVehicleID As Integer, ByVal intUserID As String, ByVal intVehicleEventID As Integer, ByVal intLocationID As Integer, ByVal intManfacturerID As Integer)
        Melsabex.RALDERIA.DA.VehicleHoldDetails.InsertHolds(intVehicleID, intUserID, intVehicleEventID, intLocationID, intManfacturerID)
    End Sub
    Public Sub ApplyLocationHold(ByVal intLocationID As Integer, _
                                     ByVal intHoldCodeID As Integer, _
                                     ByVal strScheduledStartDate As String, _
                                     ByVal strScheduledEndDate As String, _
                                     ByVal intLockdownEventID As Integer, _
                                     ByVal intLockdownCustomerRequestID As Integer)
        Melsabex.RALDERIA.DA.LocationEventLockdown.Insert(intLocationID, intHoldCodeID, intLockdownEventID, strScheduledStartDate, strScheduledEndDate, intLockdownCustomerRequestID, 0, 0)
    End Sub
    ''' <summary>
    ''' Rows need fdReleaseCustomerRequestID, fdScheduledEndDate, fdHoldCodeID and
    ''' fdVehicleHoldCodeID. An empty table makes no calls.
    ''' </summary>
    Public Sub ReleaseHolds(ByVal intVehicleID As Integer, ByVal dtbHoldCodes As DataTable, ByVal intUserID As String, ByVal intVehicleEventID As Integer)
        Dim drwHoldCode As DataRow

        If dtbHoldCodes.Rows.Count > 0 Then
            For Each drwHoldCode In dtbHoldCodes.Rows
                Melsabex.RALDERIA.DA.VehicleHoldDetails.Release(intVehicleID, intVehicleEventID, CInt(drwHoldCode.Item("fdReleaseCustomerRequestID")), CStr(drwHoldCode.Item("fdScheduledEndDate")), CInt(drwHoldCode.Item("fdHoldCodeID")), CInt(drwHoldCode.Item("fdVehicleHoldCodeID")))
            Next
        End If
    End Sub
    Public Sub UpdateScheduledHolds(ByVal dtbHoldCodes As DataTable, ByVal intUserID As Integer, ByVal intVehicleEventID As Integer)
        Dim drwHoldCode As DataRow

        If dtbHoldCodes.Rows.Count > 0 Then
            For Each drwHoldCode In dtbHoldCodes.Rows
                ' The vehicle hold code ID goes through its text form and To(Of Integer), and the
                ' release request through ReplaceNull, while the dates use CStr.
                Melsabex.RALDERIA.DA.VehicleHoldDetails.UpdateSchedule(drwHoldCode.Item("fdVehicleHoldCodeID").ToString.To(Of Integer), _
                                                 CStr(drwHoldCode.Item("fdScheduledStartDate")), _
                                                 CStr(drwHoldCode.Item("fdScheduledEndDate")), _
                                                 intUserID, _
                                                 drwHoldCode.ReplaceNull(Of Integer)("fdReleaseCustomerRequestID"), _
                                                 intVehicleEventID)
            Next
        End If
    End Sub
    Public Sub ReleaseLocationHolds(ByVal intLocationEventLockdownID As Integer, _
                                    ByVal strScheduledEndDate As String, _
                                    ByVal intLocationEventID As Integer, _
                                    ByVal intReleaseCustomerRequestID As Integer)

        ' The data-access argument order differs from this method's parameters: the release
        ' request ID comes first and the end date last.
        Melsabex.RALDERIA.DA.LocationEventLockdown.Release(intReleaseCustomerRequestID, intLocationEventID, intLocationEventLockdownID, strScheduledEndDate)
    End Sub

#End Region

End Class

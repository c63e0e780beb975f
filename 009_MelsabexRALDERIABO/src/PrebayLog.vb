' Writes and reads prebay log entries. The object overload flattens a Prebay, along with its bay,
' carrier, rule and event results, into scalar arguments. It hands them to the scalar overload,
' which writes through the data layer inside a transaction scope. The fetch functions ask the data
' layer for DataSets, and FetchPlannedCarrierID reads one column from the single-entry fetch.
Imports Melsabex.Common
Imports Melsabex.Data
Imports Melsabex.Transactions
Imports System.Transactions
Imports System.Math
Imports System.Linq
Imports System.Web

Public Class PrebayLog
    '*
    '* Insert Functions
	'*
    Public Shared Function Insert(ByVal objPrebay As Prebay, ByVal strComments As String) As Integer
        ' A missing work or event date falls back to the current time. A missing rule, rule group
        ' or group carrier sends 0 instead of an ID. Location, Bay, Carrier and
        ' Results.LocationChangedEventResults are dereferenced without checks and must be set.
        With objPrebay
            Return Insert(.Location.ID, .Bay.ID, .Bay.StatusID, .VIN, .VehicleID, .Results.LocationChangedEventResults.VehicleLocationID, .Results.LocationChangedEventResults.VehicleEventID, .ProductionStatus, .DealerCode, .RouteCode, .ProductionDate, .Carrier.ID, .UserID, .DeviceOperator, .Driver, strComments, If(.WorkDate = Date.MinValue, Date.Now, .WorkDate), If(.EventDate = Date.MinValue, Date.Now, .EventDate), .EventSourceID, .EventSourceRecordID, .DeviceName, If(IsNothing(.Rule), 0, .Rule.ID), If(IsNothing(.Rule) OrElse IsNothing(.Rule.Group) OrElse IsNothing(.Rule.Group.Carrier), 0, .Rule.Group.Carrier.ID), .ReservationLogID, .Wildcard)
        End With
    End Function

    '* MAKE USE OF TRANSACTION SCOPE
    Public Shared Function Insert(ByVal intLocationID As Integer, ByVal intParkZoneRowBayID As Integer, ByVal intParkZoneRowBayStatusID As Integer, ByVal strVIN As String, ByVal intVehicleID As Integer, ByVal intVehicleLocationID As Integer, ByVal intVehicleEventID As Integer, ByVal strProductionStatus As String, ByVal strDealerCode As String, ByVal strRouteCode As String, ByVal dtmProductionDate As Date, ByVal intCarrierID As Integer, ByVal intUserID As Integer, ByVal strOperator As String, ByVal strDriver As String, ByVal strComments As String, ByVal dtmWorkDate As Date, ByVal dtmEventDate As Date, ByVal intEventSourceID As Integer, ByVal intEventSourceRecordID As Integer, ByVal strDeviceName As String, ByVal intPrebayRuleID As Integer, ByVal intPlannedCarrierID As Integer, ByVal intReservationPrebayLogID As Integer, ByVal strWildcard As String) As Integer
        ' Complete is reached only after the data-layer insert returns; an exception skips it. A
        ' work date of MinValue is replaced by now here too, for direct callers, while the event
        ' date passes through unchanged.
        Using scpTransaction As New TxScope(TransactionScopeOption.Required)
            ' The data layer receives the event ID ahead of the location ID, the reverse of this
            ' method's parameter order, so keep both lists aligned when adding arguments.
            Insert = DA.PrebayLog.Insert(intLocationID, intParkZoneRowBayID, intParkZoneRowBayStatusID, strVIN, intVehicleID, intVehicleEventID, intVehicleLocationID, strProductionStatus, strDealerCode, strRouteCode, dtmProductionDate, intCarrierID, intUserID, strOperator, strDriver, strComments, If(dtmWorkDate = Date.MinValue, Date.Now, dtmWorkDate), dtmEventDate, intEventSourceID, intEventSourceRecordID, strDeviceName, intPrebayRuleID, intPlannedCarrierID, intReservationPrebayLogID, strWildcard)
            scpTransaction.Complete()
        End Using
    End Function


    '*
    '* Fetch Functions
    '*
    Public Shared Function FetchPlannedCarrierID(ByVal intPrebaylogID As Integer) As Integer
        ' Returns 0 when Fetch gives Nothing, more or fewer than one table, or no rows. Otherwise
        ' it returns the first row's value through Val. The Using disposes the DataSet after the
        ' read.
        Using dstPrebayLog As DataSet = PrebayLog.Fetch(intPrebaylogID)
            If Not IsNothing(dstPrebayLog) AndAlso dstPrebayLog.Tables.Count = 1 AndAlso dstPrebayLog.Tables(0).Rows.Count > 0 Then
                Return Val(dstPrebayLog.Tables(0).Rows(0)("fdPlannedCarrierID"))
            Else
                Return 0
            End If
        End Using
    End Function

    ''' <summary>
    ''' Each fetch below passes its key straight to the data layer and asks for a DataSet.
    ''' </summary>
    Public Shared Function Fetch(ByVal intPrebayLogID As Integer) As DataSet
        Return DA.PrebayLog.Fetch(intPrebayLogID, DA.ResultSetType.DataSet)
    End Function

    Public Shared Function FetchByWholeVIN(ByVal strWholeVIN As String) As DataSet
        Return DA.PrebayLog.FetchByWholeVIN(strWholeVIN, DA.ResultSetType.DataSet)
    End Function

    Public Shared Function FetchByVehicleID(ByVal intVehicleID As Integer) As DataSet
        Return DA.PrebayLog.FetchByVehicleID(intVehicleID, DA.ResultSetType.DataSet)
    End Function

    Public Shared Function FetchByLocationID(ByVal intLocationID As Integer) As DataSet
        Return DA.PrebayLog.FetchByLocationID(intLocationID, DA.ResultSetType.DataSet)
    End Function

End Class

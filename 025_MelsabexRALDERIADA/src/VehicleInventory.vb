' Wraps stored procedures for vehicle inventory records: reads by location, a location inventory
' fetch, setting records inactive for a location, and inserting one record. Each method loads a
' Hashtable of procedure parameters and hands it to SqlData, with GetData or GetDataSet for reads
' and RunSql for writes. Only Option Explicit is set here, so the late-bound comparison on an
' Object value that Insert uses is allowed.
Option Explicit On

Imports Microsoft.VisualBasic
Imports Melsabex.Data

''' <summary>
''' Database access class for the VehicleInventory table.
''' </summary>

Public Class VehicleInventory

    Protected Const APP_RALDERIA As String = "RALDERIA"

    Public Shared Function FetchByLocationID(ByVal intLocationID As Integer, _
                                             Optional ByVal intIsActive As Integer = 1, _
                                             Optional ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType = Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader) As Object

        Dim htbParams As New Hashtable
        htbParams.Add("@LocationID", intLocationID)
        ' intIsActive defaults to 1 and is sent as an integer, not a Boolean.
        htbParams.Add("@IsActive", intIsActive)
        FetchByLocationID = SqlData.GetData(APP_RALDERIA, "spVehicleInventorySelectByLocationID", htbParams, ResultSetType, CommandType.StoredProcedure)

    End Function

    Public Shared Function GetVehicleInventoryDiscrepancyByLocationID(ByVal intLocationID As Integer, ByVal intManufacturerID As Integer?) As DataSet

        Dim htbParams As New Hashtable
        htbParams.Add("@LocationID", intLocationID)
        ' The nullable manufacturer ID is boxed into the table, so when it has no value the entry
        ' holds Nothing rather than DBNull.
        htbParams.Add("@ManufacturerID", intManufacturerID)

        Return SqlData.GetDataSet(APP_RALDERIA, "spLocationInventoryFetch", htbParams, CommandType.StoredProcedure)

    End Function

    Public Shared Sub UpdateInActiveByLocationID(ByVal intLocationID As Integer, ByVal dtClearThrough As Date, ByVal intUserID As Integer)

        Dim htbParams As New Hashtable

        With htbParams
            .Add("@LocationID", intLocationID)
            .Add("@ClearThrough", dtClearThrough)
            .Add("@UserID", intUserID)
        End With
        SqlData.RunSql(APP_RALDERIA, "spVehicleInventorySetInActiveByLocationID", htbParams, CommandType.StoredProcedure)

    End Sub

    Public Shared Function Insert(ByVal strWholeVIN As String,
                                  ByVal dtWorkDate As Date, ByVal intShift As Integer,
                                  ByVal strOperator As String, ByVal strDriver As String,
                                  ByVal intEventSourceRecordID As Integer, ByVal dtEventDate As Date,
                                  ByVal intEventSourceID As Integer, ByVal strComment As String,
                                  ByVal intLocationID As Integer, ByVal intParkZoneID As Integer,
                                  ByVal strBayLocation As String, ByVal intStatusID As Integer, _
                                  Optional ByVal blnActive As Boolean = True) As Integer

        Dim htbParams As New Hashtable
        Dim intReturnValue As Integer

        With htbParams
            .Add("@WholeVIN", strWholeVIN)
            .Add("@WorkDate", dtWorkDate)
            .Add("@Shift", intShift)
            .Add("@Operator", strOperator)
            .Add("@Driver", strDriver)
            .Add("@EventSourceRecordID", intEventSourceRecordID)
            .Add("@EventDate", dtEventDate)
            .Add("@EventSourceID", intEventSourceID)
            .Add("@Comment", strComment)
            .Add("@LocationID", intLocationID)
            .Add("@ParkZoneID", intParkZoneID)
            .Add("@BayLocation", strBayLocation)
            .Add("@StatusID", intStatusID)
            .Add("@Active", blnActive)
        End With

        ' The table returned by RunSql replaces htbParams, so the checks below read its
        ' "@RETURN_VALUE" entry.
        htbParams = SqlData.RunSql(APP_RALDERIA, "spVehicleInventoryInsert", htbParams, CommandType.StoredProcedure)

        ' The Object return value is compared late-bound. A value of 1 or more is returned
        ' unchanged, and 0, -1 and -2 map to themselves. Any other value below 1, for example -5,
        ' matches no Case and leaves intReturnValue at its default of 0.
        If htbParams("@RETURN_VALUE") < 1 Then
            Select Case CInt(htbParams("@RETURN_VALUE"))
                Case 0
                    intReturnValue = 0
                Case -1
                    intReturnValue = -1
                Case -2
                    intReturnValue = -2
            End Select
        Else
            intReturnValue = CInt(htbParams("@RETURN_VALUE"))
        End If

        Return intReturnValue

    End Function

End Class

' Each shared method packs its arguments into a Hashtable keyed by procedure parameter name. It
' then passes that Hashtable to SqlData along with the constant connection key. Lookups come back
' as a DataSet, while writes and the ID lookup return the procedure's @RETURN_VALUE converted with
' CInt. The class keeps no state, so its methods can be called in any order. GetStatusIDByCode
' yields an integer status ID of the kind TagStatusInsert takes, and SelectTagReceivedRecord and
' UpdateTagReceivedDate both key on the tag inventory ID.
Imports System.Data
Imports Melsabex.Data
Imports Melsabex.Library

''' <summary>
''' Reads RFID status codes and writes tag status and vehicle-tag links. Calls go to both the
''' RFID and the Repuve schemas on the RALDERIA connection.
''' </summary>
Public Class RFIDVehicle

    ''' <summary>
    ''' Connection key handed to every SqlData call in the class, so all of its procedures run on
    ''' that one connection.
    ''' </summary>
    Private Const APP_RALDERIA As String = "RALDERIA"

    ''' <summary>
    ''' strActive defaults to an empty string and goes through Utility.ReNullString with an empty
    ''' default. Omitting it and passing "" therefore give the helper the same input.
    ''' </summary>
    Public Shared Function GetStatus(Optional ByVal strActive As String = "") As DataSet

        Dim ht As New Hashtable
        With ht
            .Add("@Active", Utility.ReNullString(strActive, ""))
        End With

        Return SqlData.GetDataSet(APP_RALDERIA _
                               , "RFID.spGetStatus" _
                               , ht _
                               , CommandType.StoredProcedure _
                               )

    End Function

    ''' <summary>
    ''' The group code is passed unchanged, and the active filter is handled exactly as in
    ''' GetStatus.
    ''' </summary>
    Public Shared Function GetStatusByGroup(ByVal strGroupCode As String, Optional ByVal strActive As String = "") As DataSet

        Dim ht As New Hashtable
        With ht
            .Add("@GroupCode", strGroupCode)
            .Add("@Active", Utility.ReNullString(strActive, ""))
        End With

        Return SqlData.GetDataSet(APP_RALDERIA _
                               , "RFID.spGetStatusByGroup" _
                               , ht _
                               , CommandType.StoredProcedure _
                               )

    End Function

    ''' <summary>
    ''' Unlike GetStatusIDByCode, the status for the code comes back as rows in a DataSet rather
    ''' than as a return value.
    ''' </summary>
    Public Shared Function GetStatusByCode(ByVal strStatusCode As String) As DataSet

        Dim ht As New Hashtable
        With ht
            .Add("@StatusCode", strStatusCode)
        End With

        Return SqlData.GetDataSet(APP_RALDERIA _
                               , "RFID.spGetStatusByCode" _
                               , ht _
                               , CommandType.StoredProcedure _
                               )

    End Function

    Public Shared Function GetStatusIDByCode(ByVal strStatusCode As String) As Integer

        Dim ht As New Hashtable
        With ht
            .Add("@StatusCode", strStatusCode)
        End With

        ' The ID is the procedure's return value rather than a result column; CInt would throw if
        ' that entry came back as DBNull.
        Return CInt(SqlData.RunSql(APP_RALDERIA _
                                   , "RFID.spGetStatusIDByCode" _
                                   , ht _
                                   , CommandType.StoredProcedure _
                                   ).Item("@RETURN_VALUE"))

    End Function

    Public Shared Function TagStatusInsert(ByVal intTagInventoryID As Integer, ByVal intStatusID As Integer, _
                                           Optional ByVal intVehicleID As Integer = 0, _
                                           Optional ByVal strEventDate As String = "", _
                                           Optional ByVal strWorkDate As String = "", _
                                           Optional ByVal intEventSourceID As Integer = 0, _
                                           Optional ByVal intEventSourceRecordID As Integer = 0, _
                                           Optional ByVal intShift As Integer = 0, _
                                           Optional ByVal intUserID As Integer = 0, _
                                           Optional ByVal strOperator As String = "", _
                                           Optional ByVal strComment As String = "", _
                                           Optional ByVal intLocationID As Integer = 0, _
                                           Optional ByVal strTID As String = "", _
                                           Optional ByVal strFCI As String = "", _
                                           Optional ByVal strVIN As String = "" _
                                           ) As Integer

        Dim ht As New Hashtable
        With ht
            ' The two required IDs bypass the ReNull helpers and are sent exactly as given.
            .Add("@TagInventoryID", intTagInventoryID)
            .Add("@StatusID", intStatusID)
            .Add("@VehicleID", Utility.ReNullInteger(intVehicleID, 0))
            .Add("@EventDate", Utility.ReNullString(strEventDate, ""))
            .Add("@WorkDate", Utility.ReNullString(strWorkDate, ""))
            .Add("@EventSourceID", Utility.ReNullInteger(intEventSourceID, 0))
            .Add("@EventSourceRecordID", Utility.ReNullInteger(intEventSourceRecordID, 0))
            .Add("@Shift", Utility.ReNullInteger(intShift, 0))
            .Add("@UserID", Utility.ReNullInteger(intUserID, 0))
            .Add("@Operator", Utility.ReNullString(strOperator, ""))
            .Add("@Comment", Utility.ReNullString(strComment, ""))
            .Add("@LocationID", Utility.ReNullInteger(intLocationID, 0))
            .Add("@TID", Utility.ReNullString(strTID, ""))
            .Add("@FCI", Utility.ReNullString(strFCI, ""))
            .Add("@VIN", Utility.ReNullString(strVIN, ""))
        End With

        Return CInt(SqlData.RunSql(APP_RALDERIA _
                                   , "RFID.spTagStatusInsert" _
                                   , ht _
                                   , CommandType.StoredProcedure _
                                   ).Item("@RETURN_VALUE"))
    End Function

    ''' <summary>
    ''' All three values are required and are sent as given, with no ReNull helper. The result is
    ''' the procedure's return value converted with CInt.
    ''' </summary>
    Public Shared Function VechicleTagUpdate(ByVal intTagInventoryID As Integer, ByVal intVehicleID As Integer, _
                                    ByVal strTID As String) As Integer

        Dim ht As New Hashtable
        With ht
            .Add("@TagInventoryID", intTagInventoryID)
            .Add("@VehicleID", intVehicleID)
            .Add("@TID", strTID)
        End With

        Return CInt(SqlData.RunSql(APP_RALDERIA _
                                   , "RFID.spVechicleTagUpdate" _
                                   , ht _
                                   , CommandType.StoredProcedure _
                                   ).Item("@RETURN_VALUE"))
    End Function

    ''' <summary>
    ''' Unlike the RFID methods above, this write goes to a procedure in the Repuve schema. VIN and
    ''' FCI are both required and are passed unchanged.
    ''' </summary>
    Public Shared Function UpdateVINOther(ByVal strVIN As String, ByVal strFCI As String) As Integer

        Dim ht As New Hashtable
        With ht
            .Add("@VIN", strVIN)
            .Add("@FCI", strFCI)
        End With
        Return CInt(SqlData.RunSql(APP_RALDERIA _
                                   , "Repuve.spVINOtherUpdateFCI" _
                                   , ht _
                                   , CommandType.StoredProcedure _
                                   ).Item("@RETURN_VALUE"))
    End Function

    Public Shared Function VINsWithNoTagInstalled() As DataSet

        ' Takes no input, so Nothing is passed in place of a Hashtable.
        Return SqlData.GetDataSet(APP_RALDERIA _
                               , "Repuve.spVINsWithNoTagInstalled" _
                               , Nothing _
                               , CommandType.StoredProcedure _
                               )
    End Function

    Public Shared Function SelectTagReceivedRecord(tagInventoryID As Integer) As DataSet

        ' Built with a collection initializer, which has the same effect as the With and Add
        ' blocks used above.
        Dim ht As New Hashtable From {
            {"@TagInventoryID", tagInventoryID}
            }

        Return SqlData.GetDataSet(APP_RALDERIA, "[RFID].[spTagStatusSelectReceivedRecord]", ht,
            CommandType.StoredProcedure)

    End Function

    ''' <summary>
    ''' Takes the event date as a Date, whereas TagStatusInsert takes it as a string; the Date is
    ''' placed in the parameters unchanged.
    ''' </summary>
    Public Shared Function UpdateTagReceivedDate(tagInventoryID As Integer, eventDate As Date) As Integer

        Dim ht As New Hashtable From {
            {"@TagInventoryID", tagInventoryID},
            {"@EventDate", eventDate}
        }

        Return CInt(SqlData.RunSql(APP_RALDERIA, "[RFID].[spTagStatusUpdateReceivedDate]", ht,
            CommandType.StoredProcedure).Item("@RETURN_VALUE"))

    End Function

End Class

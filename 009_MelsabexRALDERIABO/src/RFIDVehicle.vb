''' <summary>
''' Passes RFID tag status events, tag-to-vehicle links and VIN updates directly to the matching
''' Melsabex.RALDERIA.DA.RFIDVehicle calls and returns their integer results unchanged.
''' </summary>
Public Class RFIDVehicle

    ''' <summary>
    ''' Only the tag inventory ID and the status ID are required. Each omitted option reaches the
    ''' data layer as 0 or an empty string, so RepuveInventory can log a status with just the event
    ''' source and user, or with the FCI alone.
    ''' </summary>
    Public Shared Function LogTagStatus(ByVal intTagInventoryID As Integer, _
                                        ByVal intStatusID As Integer, _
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
                                        Optional ByVal strVIN As String = "") As Integer


        Return Melsabex.RALDERIA.DA.RFIDVehicle.TagStatusInsert( _
                intTagInventoryID, _
                intStatusID, _
                intVehicleID, strEventDate, strWorkDate, intEventSourceID, intEventSourceRecordID, intShift, intUserID, strOperator, strComment, intLocationID, strTID, strFCI, strVIN)

    End Function

    ''' <summary>
    ''' Forwards the tag, vehicle and TID values in the same order to the data-layer
    ''' VechicleTagUpdate, keeping its spelling.
    ''' </summary>
    Public Shared Function VechicleTagUpdate(ByVal intTagInventoryID As Integer, _
    ByVal intVehicleID As Integer, _
    ByVal strTID As String) As Integer

        Return Melsabex.RALDERIA.DA.RFIDVehicle.VechicleTagUpdate(intTagInventoryID, intVehicleID, strTID)

    End Function


    ''' <summary>
    ''' Takes the VIN first and the FCI second, the same order the data-layer call receives them.
    ''' </summary>
    Public Shared Function UpdateVINOther(ByVal strVIN As String, _
    ByVal strFCI As String) As Integer
        Return Melsabex.RALDERIA.DA.RFIDVehicle.UpdateVINOther(strVIN, strFCI)
    End Function


End Class

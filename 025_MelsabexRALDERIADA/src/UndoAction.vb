Imports Melsabex.Data
''' <summary>
''' All members are Shared, so no instance is needed to call them.
''' </summary>
Public Class UndoAction

#Region "Constructors"

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' 	Create a new instance of the Component exposing <strong>public services</strong> 
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Public Sub New()
        MyBase.New()
    End Sub 'New

#End Region 'Constructors

#Region " Constants "
    ''' <summary>
    ''' Protected so derived classes use the same connection name.
    ''' </summary>
    Protected Const APP_RALDERIA As String = "RALDERIA"

#End Region 'Constants

#Region " Public Methods "

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''        Apply the undo action to a vehicle using the vehiceID. 
    ''' </summary>
    ''' <param name="intVehicleID">VehicleID</param>
    ''' <param name="intEventID">EventID</param>
    ''' <param name="intVehicleEventID">VehicleEventID</param>
    '''<param name="intLocationID">current LocationID of Vehicle</param>
    ''' <param name="intUserID">Logged in userid</param>
    ''' <param name="strComment">Comment for inserting into record</param>
    ''' <remarks>sp - spUndoVehicleActionByVehicleID </remarks>
    ''' -----------------------------------------------------------------------------
    Public Shared Sub UndoVehicleAction(ByVal intVehicleID As Integer, ByVal intEventID As Integer, _
                            ByVal intVehicleEventID As Integer, ByVal intLocationID As Integer, _
                            ByVal intUserID As Integer, ByVal strComment As String, _
                            Optional ByVal strWholeVIN As String = "")
        Dim ht As New Hashtable()
        With ht
            .Add("@VehicleID", intVehicleID)
            .Add("@EventID", intEventID)
            .Add("@VehicleEventID", intVehicleEventID)
            .Add("@LocationID", intLocationID)
            .Add("@UserID", intUserID)
            .Add("@Comment", strComment)
            ' A blank or whitespace-only VIN is sent as DBNull, otherwise trimmed, e.g. "  1ABC  "
            ' becomes "1ABC"; the comment is not trimmed. IIf evaluates both branches, so
            ' strWholeVIN must not be Nothing.
            .Add("@WholeVIN", IIf(strWholeVIN.Trim.Length = 0, DBNull.Value, strWholeVIN.Trim))
        End With
        ' The RunSql result is not read, so the caller gets no outcome back from this Sub.
        SqlData.RunSql(APP_RALDERIA, "spUndoVehicleActionByVehicleID", ht, CommandType.StoredProcedure)
    End Sub


    ''' -----------------------------------------------------------------------------
    ''' 
    ''' <summary>
    ''' 	Fetches all the entries of the UndoVehicleActionLog and join with ReasonCode 
    ''' as  related to  a vehicleid
    ''' </summary>
    ''' <param name="intVehicleId">Vehicle Id of the vehicle</param>
    ''' <remarks>sp - spUndoVehicleActionLogFetchByVehicleID</remarks>
    ''' -----------------------------------------------------------------------------
    Public Shared Function FetchUndoVehicleActionLogByVehicleID(ByVal intVehicleId As Integer, _
                        Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader) As Object
        Dim ht As New Hashtable()
        With ht
            .Add("@VehicleID", intVehicleId)
        End With
        ' Returns Object; the caller casts by ResultSetType and closes a returned SqlDataReader.
        Return SqlData.GetData(APP_RALDERIA, "spUndoVehicleActionLogFetchByVehicleID", ht, ResultSetType, CommandType.StoredProcedure, "")
    End Function


#End Region  'Public Methods

End Class

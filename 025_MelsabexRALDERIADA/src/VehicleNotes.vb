' Calls two stored procedures for a vehicle's notes. InsertUpdate sends a vehicle ID and up to
' three note fields and returns the procedure's return value as an Integer. Fetch looks notes up
' by whole VIN and returns whatever GetData gives for the chosen ResultSetType. Both methods pass
' their Hashtable of named parameters with the APP_RALDERIA key.
Imports Melsabex.Data.SqlData

Public Class VehicleNotes
    ' Public members
    Public Const APP_RALDERIA As String = "RALDERIA"

    Public Shared Function InsertUpdate( _
                        ByVal intVehicleID As Integer, _
                        Optional ByVal strNoteField1 As String = "", _
                        Optional ByVal strNoteField2 As String = "", _
                        Optional ByVal strNoteField3 As String = "" _
                    ) As Integer


        ' Parameters for store procedure
        Dim arParams As New Hashtable

        With arParams
            .Add("@VehicleID", intVehicleID)
            ' An omitted or empty note is sent as DBNull rather than as an empty string. VB string
            ' comparison treats Nothing as equal to "", so a Nothing argument also becomes DBNull.
            .Add("@NoteField1", IIf(strNoteField1 = "", DBNull.Value, strNoteField1))
            .Add("@NoteField2", IIf(strNoteField2 = "", DBNull.Value, strNoteField2))
            .Add("@NoteField3", IIf(strNoteField3 = "", DBNull.Value, strNoteField3))
        End With

        Return RunSql(APP_RALDERIA, _
                    "spVehicleNotesInsertUpdate", _
                    arParams, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function

    Public Shared Function Fetch( _
                            ByVal strWholeVIN As String, _
                            Optional ByVal ResultSetType As ResultSetType = ResultSetType.SqlDataReader _
                        ) As Object
        ' Parameters for store procedure
        Dim arParams As New Hashtable

        With arParams
            ' The VIN is passed as given, so an empty VIN is sent as "" and not as DBNull.
            .Add("@WholeVin", strWholeVIN)
        End With

        Return GetData(APP_RALDERIA, _
                    "spVehicleNotesFetch", _
                    arParams, _
                    ResultSetType, CommandType.StoredProcedure, "")

    End Function

End Class

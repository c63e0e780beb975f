Imports Melsabex.Data

''' <summary>
''' Links a vehicle to a manufacturer model code and year through one insert-or-update procedure.
''' </summary>
Public Class VehicleManufacturerModelXRef

    Protected Const APP_RALDERIA As String = "RALDERIA"


    ''' <summary>
    ''' Inserts or updates a VehicleManufacturerModelXRef
    ''' </summary>
    Public Shared Function InsertUpdate( _
               ByVal intVehicleID As Integer, _
               ByVal intManufacturerID As Integer, _
               ByVal strManufacturerModelCode As String, _
               ByVal strManufacturerModelYear As String _
               ) As Integer

        ' In this call please leave the ModelDescription Empty
        ' This will then only change the manufacturer model code
        ' because the description is kept on the RALDERIA server.

        Return InsertUpdate(intVehicleID, _
               intManufacturerID, _
               strManufacturerModelCode, _
               strManufacturerModelYear, "")

    End Function

    ''' <summary>
    ''' Inserts or updates a VehicleManufacturerModelXRef
    ''' </summary>
    Public Shared Function InsertUpdate( _
               ByVal intVehicleID As Integer, _
               ByVal intManufacturerID As Integer, _
               ByVal strManufacturerModelCode As String, _
               ByVal strManufacturerModelYear As String, _
               ByVal strModelDescription As String _
               ) As Integer

        Dim ht As Hashtable


        ht = New Hashtable

        ' Add the parameters to the Hashtable
        With ht
            .Add("@VehicleID", intVehicleID)
            .Add("@ManufacturerID", intManufacturerID)
            .Add("@ManufacturerModelCode", strManufacturerModelCode)
            .Add("@ManufacturerModelYear", strManufacturerModelYear)
            ' All values are sent as given. An empty description is not changed to NULL here, so
            ' the short overload's "" reaches the procedure as text.
            .Add("@ModelDescription", strModelDescription)
        End With

        ' Returns the procedure's return code, implicitly converted to Integer.
        Return SqlData.RunSql(APP_RALDERIA, _
         "spVehicleManufacturerModelXrefInsertUpdate", ht, CommandType.StoredProcedure)("@RETURN_VALUE")

    End Function


End Class

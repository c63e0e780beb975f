' Reads plant records through three stored procedures. Each wrapper sends one parameter to
' SqlData.GetData under the RALDERIA name and returns the result as an Object shaped by
' ResultSetType.
Imports Microsoft.VisualBasic
Imports Melsabex.Data

Public Class Plant
    ''' <summary>
    ''' Same text as ParkZoneRowBay's constant but declared separately, so either one can change
    ''' without affecting the other.
    ''' </summary>
    Const APP_NAME As String = "RALDERIA"

    Public Shared Function FetchByVehicle(ByVal intVehicleID As Integer, _
                                 Optional ByVal ResultSetType As DA.ResultSetType = DA.ResultSetType.SqlDataReader) As Object
        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@VehicleID", intVehicleID)
        End With

        Return SqlData.GetData(APP_NAME, _
                                "spPlantFetchByVehicle", _
                                ht, _
                                ResultSetType, _
                                CommandType.StoredProcedure, _
                                "")
    End Function

    ''' <summary>
    ''' This Shared overload takes a single manufacturer ID; the String overload below takes several
    ''' IDs in one string.
    ''' </summary>
    Public Shared Function FetchByManufacturer(ByVal intManufacturerID As Integer, _
                                     Optional ByVal ResultSetType As DA.ResultSetType = DA.ResultSetType.SqlDataReader) As Object
        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@ManufacturerID", intManufacturerID)
        End With

        Return SqlData.GetData(APP_NAME, _
                                "spPlantFetchByManufacturerID", _
                                ht, _
                                ResultSetType, _
                                CommandType.StoredProcedure, _
                                "")
    End Function

    ''' <summary>
    ''' Unlike the overload above, this is an instance method, so calling it needs a Plant object.
    ''' The IDs string is sent unaltered, and its format is left to
    ''' spPlantFetchByMultiManufacturerIDs.
    ''' </summary>
    Public Function FetchByManufacturer(ByVal strManufacturerIDs As String, _
                                  Optional ByVal ResultSetType As DA.ResultSetType = DA.ResultSetType.SqlDataReader) As Object
        Dim ht As Hashtable = New Hashtable
        With ht
            .Add("@ManufacturerIDs", strManufacturerIDs)
        End With

        Return SqlData.GetData(APP_NAME, _
                                "spPlantFetchByMultiManufacturerIDs", _
                                ht, _
                                ResultSetType, _
                                CommandType.StoredProcedure, _
                                "")
    End Function

End Class

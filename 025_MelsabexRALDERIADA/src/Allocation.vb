Imports System.Data.SqlClient

''' <summary>
''' The carrier allocation of a vehicle.
''' </summary>
Public Class Allocation

    ''' <summary>
    ''' The caller closes the returned reader.
    ''' </summary>
    Public Shared Function Fetch(ByVal intVehicleID As Integer) As SqlDataReader
        Return CType(Vehicle.FetchAllocation(intVehicleID, ResultSetType.SqlDataReader), SqlDataReader)
    End Function

End Class

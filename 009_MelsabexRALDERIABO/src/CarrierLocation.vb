' Looks up carrier locations by location ID. One overload returns whatever result shape the caller
' picks; the other fixes the shape to DataSet and casts the result.
Imports Melsabex.RALDERIA.DA
Imports Melsabex.Data

Public Class CarrierLocation

#Region " Methods "

    Public Shared Function FetchByLocationID(ByVal intLocationID As Integer, ByVal ResultSetType As Melsabex.RALDERIA.DA.ResultSetType) As Object

        Return Melsabex.RALDERIA.DA.CarrierLocation.FetchByLocation(intLocationID, ResultSetType)

    End Function

    Public Shared Function FetchByLocationID(ByVal intLocationID As Integer) As DataSet

        Return CType(CarrierLocation.FetchByLocationID(intLocationID, Melsabex.RALDERIA.DA.ResultSetType.DataSet), DataSet)

    End Function

#End Region

End Class

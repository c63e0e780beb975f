' Reads region data through stored procedures. GetRegion returns a DataSet from a call with no
' parameters, and the manufacturer lookups and Fetch return open readers that the caller must
' close.
Imports Melsabex.Data
Imports Melsabex.Data.SqlData


''' <summary>
''' Uses the literal "RALDERIA" rather than a constant. It must stay equal to the application name
''' used by the other classes.
''' </summary>
Public Class Region
   Public Shared Function GetRegion() As DataSet

	  Return SqlData.GetDataSet("RALDERIA", "spRegionGetRegion", Nothing, CommandType.StoredProcedure)

   End Function

   ''' <summary>
   ''' The manufacturer IDs travel as one string in a single parameter. This method neither checks
   ''' nor splits it, so its format is set by the procedure.
   ''' </summary>
   Public Shared Function GetRegionsByManufacturerIDList(ByVal strManufacturerIDList As String) As SqlClient.SqlDataReader

	  Dim ht As New Hashtable

	  ht.Add("@ManufacturerIDList", strManufacturerIDList)

	  Return SqlData.GetDataReader("RALDERIA", "spRegionsGetByManufacturerIDList", ht, CommandType.StoredProcedure)

   End Function

   Public Shared Function GetRegionByManufacturerID(ByVal intManufacturerID As Integer) As SqlClient.SqlDataReader

	  Dim ht As New Hashtable

	  ht.Add("@ManufacturerID", intManufacturerID)

	  Return SqlData.GetDataReader("RALDERIA", "spRegionGetByManufacturerID", ht, CommandType.StoredProcedure)

   End Function

	Public Shared Function Fetch(Optional ByVal intRegionID As Integer = 0) As SqlClient.SqlDataReader

		Dim ht As New Hashtable

		ht.Add("@RegionID", intRegionID)

		Return SqlData.GetDataReader("RALDERIA", "spRegionFetch", ht, CommandType.StoredProcedure)

	End Function

End Class

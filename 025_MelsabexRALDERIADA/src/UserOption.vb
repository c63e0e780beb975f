' Reads and updates per-user option values through stored procedures on the "RALDERIA" connection.
' Each method packs its arguments into a Hashtable of named parameters for SqlData. The
' two-argument Fetch forwards with OptionID 0, which the three-argument Fetch turns into an
' omitted @OptionID.
Imports Melsabex.Data
Public Class UserOption

    Public Shared Function Fetch(ByVal UserID As Integer, ByVal ResultSetType As ResultSetType) As Object
        Return Fetch(UserID, 0, ResultSetType)
    End Function 'Fetch

    Public Shared Function Fetch(ByVal UserID As Integer, ByVal OptionID As Integer, ByVal ResultSetType As ResultSetType) As Object
        Dim ht As New Hashtable()
        ht.Add("@UserID", UserID)
        ' An OptionID of zero or less leaves the parameter out, so Fetch(5, ResultSetType.DataSet)
        ' sends only @UserID = 5.
        If OptionID > 0 Then
            ht.Add("@OptionID", OptionID)
        End If

        Return SqlData.GetData("RALDERIA", "spUserOptionSelectByUserID", ht, ResultSetType, CommandType.StoredProcedure, "")
    End Function 'Fetch

    Public Shared Function Update(ByVal UserID As Integer, ByVal OptionID As Integer, ByVal OptionValue As String) As Boolean
        Dim ht As New Hashtable()
        ht.Add("@UserID", UserID)
        ht.Add("@OptionID", OptionID)
        ht.Add("@OptionValue", OptionValue)
        SqlData.RunSql("RALDERIA", "spUserOptionUpdate", ht, CommandType.StoredProcedure)
        ' The result of RunSql is ignored, so True means only that the call did not throw.
        Return True

    End Function 'Update

    Public Shared Function FetchOptionValues(ByVal UserID As Integer, ByVal OptionID As Integer, _
    ByVal ResultSetType As ResultSetType) As Object
        Dim ht As New Hashtable()
        ht.Add("@UserID", UserID)
        ' Unlike in Fetch, @OptionID is added unconditionally, so a value of 0 is sent as it
        ' stands.
        ht.Add("@OptionID", OptionID)

        Return SqlData.GetData("RALDERIA", "spOptionValuesSelectByUserID", ht, ResultSetType, CommandType.StoredProcedure, "")

    End Function   

End Class

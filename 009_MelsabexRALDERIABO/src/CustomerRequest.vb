' Releases vehicle holds for a customer request inside one transaction scope. A Release row is
' built for each hold entry in the hashtable and passed to the vehicle object's hold release
' together with the request details. The Available table gets columns but no rows here.
Imports Melsabex.RALDERIA.DA
Imports Melsabex.Transactions

Public Class CustomerRequest


    Public Function HoldReleaseSave(ByVal intCustomerID As Integer, ByVal strRequestDate As String, ByVal strRequestor As String, ByVal intUserID As Integer, ByVal strRequestCode As String, ByVal strDescription As String, ByVal intHoldCodeID As Integer, ByVal htbVIN As Hashtable) As Boolean
        Dim ds As New DataSet()

        Dim row As DataRow
        Dim objVehicle As New BO.Vehicle

        ds.Tables.Add("Release")
        ds.Tables.Add("Available")

        'Release columns 
        With ds.Tables("Release").Columns
            .Add("fdHoldCodeID", GetType(System.Int32))
            .Add("fdScheduledEndDate", GetType(System.String))
            .Add("fdVehicleHoldCodeID", GetType(System.Int32))
            .Add("fdReleaseCustomerRequestID", GetType(System.Int32))
        End With

        'Available columns
        With ds.Tables("Available").Columns
            .Add("fdHoldCodeID", GetType(System.Int32))
            .Add("fdScheduledStartDate", GetType(System.String))
            .Add("fdScheduledEndDate", GetType(System.String))
            .Add("fdLockdownCustomerRequestID", GetType(System.Int32))
        End With

        Dim entry As DictionaryEntry

        ' Complete is reached only after every entry has been processed, so an exception from any
        ' release leaves the scope uncompleted.
        Using txscope As TxScope = New TxScope(System.Transactions.TransactionScopeOption.Required)

            For Each entry In htbVIN

                row = ds.Tables("Release").NewRow
                row("fdHoldCodeID") = intHoldCodeID
                row("fdScheduledEndDate") = Format(Now, "MM/dd/yyyy HH:mm:ss")
                ' Each hashtable key must convert to Integer. The entry's value is passed to
                ' VehicleHoldRelease unchanged.
                row("fdVehicleHoldCodeID") = CInt(entry.Key)
                ds.Tables("Release").Rows.Add(row)

                objVehicle.VehicleHoldRelease(ds, intUserID, entry.Value, strRequestor, strRequestDate, intCustomerID, strRequestCode, strDescription)
            Next

            txscope.Complete()
        End Using

        Return True
    End Function

End Class

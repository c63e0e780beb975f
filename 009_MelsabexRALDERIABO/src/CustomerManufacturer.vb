' Brings a customer's manufacturer links in line with a Hashtable of pending changes. Each change
' is checked against a single snapshot of the existing links, fetched before the TxScope opens.
Imports System.Data
Imports System.Data.sqlclient
Imports System.Transactions
Imports Melsabex.RALDERIA.DA
Public Class CustomerManufacturer

    Private Const APP_RALDERIA As String = "RALDERIA"

    ''' <summary>
    ''' Keys are manufacturer IDs and values are "ADD" or "REMOVE"; any other value is ignored. ADD
    ''' inserts only when the snapshot has no row for the pair, and REMOVE deletes only when it has
    ''' one, so repeating a save adds no duplicates.
    ''' </summary>
    Public Overridable Sub Save(ByRef htbCustomerManufacturer As Hashtable, ByVal intCustomerID As Integer, ByVal intUserID As Integer)

        ' if the CustomerManufacturer exists in the passed hashtable but not in the db, insert a row
        ' if the CustomerManufacturer doesn't exist in the passed hashtable but does in the db, remove the row
        Dim enuCustomerManufacturers As IDictionaryEnumerator = htbCustomerManufacturer.GetEnumerator
        Dim dstCustomerManufacturer As New DataSet()
        dstCustomerManufacturer = Melsabex.RALDERIA.DA.CustomerManufacturer.Fetch(intCustomerID, 0, ResultSetType.DataSet)

        Using scopeTransaction As New Melsabex.Transactions.TxScope(TransactionScopeOption.Required)

            While enuCustomerManufacturers.MoveNext()
                If enuCustomerManufacturers.Value = "ADD" Then

                    ' The filter is built by concatenating the key into the text, so the key must
                    ' be numeric. Example: customer 5 and key 12 give fdCustomerID=5 and
                    ' fdManufacturerID=12.
                    If dstCustomerManufacturer.Tables(0).Select("fdCustomerID=" & intCustomerID & " and fdManufacturerID=" & enuCustomerManufacturers.Key).Length = 0 Then
                        Melsabex.RALDERIA.DA.CustomerManufacturer.Insert(intCustomerID, enuCustomerManufacturers.Key)
                    End If

                ElseIf enuCustomerManufacturers.Value = "REMOVE" Then

                    If dstCustomerManufacturer.Tables(0).Select("fdCustomerID=" & intCustomerID & " and fdManufacturerID=" & enuCustomerManufacturers.Key).Length > 0 Then
                        Melsabex.RALDERIA.DA.CustomerManufacturer.Delete(intCustomerID, enuCustomerManufacturers.Key)
                    End If

                End If

            End While

            scopeTransaction.Complete()

        End Using

        ' Disposes the snapshot after the scope has closed, catching and discarding any error from
        ' Dispose.
        Try
            If dstCustomerManufacturer IsNot Nothing Then
                dstCustomerManufacturer.Dispose()
            End If
        Catch ex As Exception

        End Try

    End Sub

End Class

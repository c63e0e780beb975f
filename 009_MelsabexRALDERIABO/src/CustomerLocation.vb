' Stores and translates the mapping between a customer's own location codes and internal location
' IDs. Save and Delete each wrap a batch of data-layer calls in one TxScope and complete it after
' the last row. The two Translate methods read a single row through a SqlDataReader and close it
' in a Finally block.
Imports System.Data
Imports System.Data.sqlClient
Imports System.Transactions
Imports Melsabex.RALDERIA.DA
Imports Melsabex.Library

Public Class CustomerLocation

    Private Const APP_RALDERIA As String = "RALDERIA"

    ''' <summary>
    ''' Updates each row with a positive fdCustomerLocationID. Any other value, zero or negative,
    ''' inserts a new record and writes the returned ID back into the row, so saving the same table
    ''' again updates rather than inserts. Update receives neither the customer ID nor the location
    ''' ID, so those two fields keep their values once a row exists.
    ''' </summary>
    Public Overridable Sub Save(ByVal dtbCustomerLocation As DataTable, ByVal intUserID As Integer)
        ' If the CustomerLocation already exists, update a record.
        ' Otherwise, insert a record.

        Using scopeTransaction As New Melsabex.Transactions.TxScope(TransactionScopeOption.Required)
            For i = 0 To dtbCustomerLocation.Rows.Count - 1
                Dim drCustomerLocation As DataRow = dtbCustomerLocation.Rows(i)
                Dim blnChanged As Boolean = True

                ' When the table has no fdChanged column, every row is saved; when it has one,
                ' rows holding False are skipped.
                If dtbCustomerLocation.Columns.Contains("fdChanged") Then
                    blnChanged = drCustomerLocation("fdChanged")
                End If

                If blnChanged Then
                    If CInt(drCustomerLocation("fdCustomerLocationID")) > 0 Then
                        Melsabex.RALDERIA.DA.CustomerLocation.Update(drCustomerLocation("fdCustomerLocationID"), drCustomerLocation("fdCustomerLocationCode"), drCustomerLocation("fdCustomerSPLC"), drCustomerLocation("fdCustomerLocationCode2"), drCustomerLocation("fdRampCode"), drCustomerLocation("fdAutoYardArrive"))
                    Else
                        drCustomerLocation("fdCustomerLocationID") = Melsabex.RALDERIA.DA.CustomerLocation.Insert(drCustomerLocation("fdCustomerID"), drCustomerLocation("fdLocationID"), drCustomerLocation("fdCustomerLocationCode"), drCustomerLocation("fdCustomerSPLC"), drCustomerLocation("fdCustomerLocationCode2"), drCustomerLocation("fdRampCode"), drCustomerLocation("fdAutoYardArrive"))
                    End If
                End If
            Next

            ' An empty table still completes the scope, with nothing written.
            scopeTransaction.Complete()
        End Using
    End Sub

    ''' <summary>
    ''' Deletes the IDs in array order inside one scope, which is completed only after the last
    ''' delete returns.
    ''' </summary>
    Public Overridable Sub Delete(ByVal aryCustomerLocationIDs() As Integer)
        ' Delete CustomerLocation records using the array
        ' of CustomerLocationIDs.

        Using scopeTransaction As New Melsabex.Transactions.TxScope(TransactionScopeOption.Required)
            For i = 0 To aryCustomerLocationIDs.Length - 1
                Melsabex.RALDERIA.DA.CustomerLocation.Delete(aryCustomerLocationIDs(i))
            Next

            scopeTransaction.Complete()
        End Using
    End Sub

    ''' <summary>
    ''' Returns the customer's code for the location from the first row found, or Nothing when no
    ''' row matches.
    ''' </summary>
    Public Function TranslateLocationToCustomerCode(ByVal intCustomerID As Integer, _
                                                    ByVal intLocationID As Integer) _
                                                    As String

        Dim drd As SqlDataReader

        Try
            ' Get the objects.
            drd = Melsabex.RALDERIA.DA.CustomerLocation.Fetch( _
                                    intCustomerID, intLocationID, ResultSetType.DataReader)

            ' Read the object, if found.
            If drd.Read Then
                Return Utility.DeNullString(drd("fdCustomerLocationCode"), Nothing)
            Else
                ' The object was not found, return null.
                Return Nothing
            End If

        Finally
            ' Errors from Close are swallowed so they cannot replace the returned value or an
            ' exception thrown by the fetch. If Fetch itself threw, drd is still Nothing and Close
            ' is skipped.
            Try
                If drd IsNot Nothing Then
                    drd.Close()
                End If
            Catch
                ' Do nothing.
            End Try
        End Try
    End Function

    ''' <summary>
    ''' Reverse lookup: returns fdLocationID from the first row matching the customer code, or 0
    ''' when there is none, so callers must treat 0 as not found.
    ''' </summary>
    Public Function TranslateCustomerCodeToLocation(ByVal intCustomerID As Integer, _
                                                    ByVal strCustomerLocationCode As String) _
                                                    As Integer

        Dim drd As SqlDataReader

        Try
            ' Get the objects.
            drd = Melsabex.RALDERIA.DA.CustomerLocation.FetchByCustomerLocationCode( _
                                    intCustomerID, strCustomerLocationCode, ResultSetType.DataReader)

            ' Read the object, if found.
            If drd.Read Then
                Return drd("fdLocationID")
            Else
                ' The object was not found, return 0.
                Return 0
            End If

        Finally
            ' Closes the reader the same way as TranslateLocationToCustomerCode, discarding any
            ' error from Close.
            Try
                If drd IsNot Nothing Then
                    drd.Close()
                End If
            Catch
                ' Do nothing.
            End Try
        End Try
    End Function

End Class

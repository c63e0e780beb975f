Imports Melsabex.RALDERIA.DA
Imports Melsabex.Transactions

''' <summary>
''' Maintains DVO location entries, parent/child links and manufacturer location-type mappings. Each
''' method handles its whole array in one transaction: any failure rolls back every item, and an
''' empty array commits nothing.
''' </summary>
Public Class DVOLocation

    Public Sub InsertLocation(ByVal aryLocationIDs() As Integer)

        ' TransactionScopeOption.Required is the System.Transactions setting that joins a
        ' transaction the caller already has open and starts a new one only when there is none, so
        ' these inserts can commit together with a caller's wider work.
        Using txscope As New TxScope(System.Transactions.TransactionScopeOption.Required)
            ' A Nothing array throws NullReferenceException here, inside the scope, so nothing is
            ' committed.
            For i As Integer = 0 To aryLocationIDs.Length - 1
                Melsabex.RALDERIA.DA.DVOLocation.Insert(aryLocationIDs(i))
            Next

            ' Complete is reached only when every Insert returned; any exception skips it, and
            ' disposal at End Using then rolls the work back.
            txscope.Complete()
        End Using
    End Sub

    ''' <summary>
    ''' Links each ID in aryLocationIDs as a child of intLocationID. A missing DVO entry on either
    ''' side is created first.
    ''' </summary>
    Public Sub InsertChildLocation(ByVal intLocationID As Integer, ByVal aryLocationIDs() As Integer)

        Using txscope As TxScope = New TxScope(System.Transactions.TransactionScopeOption.Required)
            For i As Integer = 0 To aryLocationIDs.Length - 1
                ' Empty strings mark "no DVO ID found yet"; the check before
                ' InsertDVOChildLocation turns a still-empty value into a thrown exception.
                Dim strParentDVOLocation As String = ""
                Dim strChildDVOLocation As String = ""
                'Get the DVO id of the Parent location id
                Using dtrLocation As SqlClient.SqlDataReader = Melsabex.RALDERIA.DA.DVOLocation.FetchByLocationID(intLocationID, Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader)
                    ' The parent is looked up again for every child. For parent 5 and children {7,
                    ' 8}, the first pass may insert 5 and 7, and the second pass finds 5 already
                    ' present. That gives the links 5→7 and 5→8.
                    If Not dtrLocation.HasRows Then
                        ' Re-fetch after the insert to obtain the new fdDVOLocationID.
                        Melsabex.RALDERIA.DA.DVOLocation.Insert(intLocationID)
                        Using drsLocation As SqlClient.SqlDataReader = Melsabex.RALDERIA.DA.DVOLocation.FetchByLocationID(intLocationID, Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader)
                            ' If the re-fetch returns no row, the parent ID stays empty and the
                            ' loop throws below.
                            If drsLocation.Read Then
                                strParentDVOLocation = drsLocation("fdDVOLocationID").ToString
                            End If
                        End Using
                    Else
                        ' Only the first row's fdDVOLocationID is used; any further rows for the
                        ' same location are ignored.
                        If dtrLocation.Read Then
                            strParentDVOLocation = dtrLocation("fdDVOLocationID").ToString
                        End If
                    End If
                End Using
                'Get the DVO id of the Child location id
                Using dtrLocation As SqlClient.SqlDataReader = Melsabex.RALDERIA.DA.DVOLocation.FetchByLocationID(aryLocationIDs(i), Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader)
                    ' Same lookup-or-create pattern as the parent, keyed on the current child
                    ' location ID.
                    If Not dtrLocation.HasRows Then
                        Melsabex.RALDERIA.DA.DVOLocation.Insert(aryLocationIDs(i))
                        Using drsLocation As SqlClient.SqlDataReader = Melsabex.RALDERIA.DA.DVOLocation.FetchByLocationID(aryLocationIDs(i), Melsabex.RALDERIA.DA.ResultSetType.SqlDataReader)
                            If drsLocation.Read Then
                                strChildDVOLocation = drsLocation("fdDVOLocationID").ToString
                            End If
                        End Using
                    Else
                        If dtrLocation.Read Then
                            strChildDVOLocation = dtrLocation("fdDVOLocationID").ToString
                        End If
                    End If
                End Using

                'Insert the DVO parent and DVO child into the DVO and DVO child table
                If Not String.IsNullOrEmpty(strChildDVOLocation) And Not String.IsNullOrEmpty(strParentDVOLocation) Then
                    ' The link is stored between the two fdDVOLocationID values read above, not
                    ' between the raw location IDs passed in.
                    Melsabex.RALDERIA.DA.DVOLocation.InsertDVOChildLocation(strParentDVOLocation, strChildDVOLocation)
                Else
                    ' Throwing before Complete also discards the DVO entries this call created for
                    ' earlier pairs. Callers therefore never see a partly linked array.
                    Throw New Exception("Fail to insert Record with Parent Location IDs" & intLocationID & "Child Location: " & aryLocationIDs(i))
                End If
            Next
            txscope.Complete()
        End Using
    End Sub
    ''' <summary>
    ''' Each type ID in the array is paired with the same manufacturer and inserted in array order.
    ''' </summary>
    Public Sub InsertManagementLocationType(ByVal intManufacturerID As Integer, ByVal aryLocationTypeIDs() As Integer)
        Using txscope As TxScope = New TxScope(System.Transactions.TransactionScopeOption.Required)
            For i As Integer = 0 To aryLocationTypeIDs.Length - 1
                Melsabex.RALDERIA.DA.DVOLocation.InsertManagementLocationType(intManufacturerID, aryLocationTypeIDs(i))
            Next
            txscope.Complete()
        End Using
    End Sub
    ''' <summary>
    ''' Mirrors InsertManagementLocationType but writes repair location-type mappings.
    ''' </summary>
    Public Sub InsertRepairLocationType(ByVal intManufacturerID As Integer, ByVal aryLocationTypeIDs() As Integer)

        Using txscope As TxScope = New TxScope(System.Transactions.TransactionScopeOption.Required)
            For i As Integer = 0 To aryLocationTypeIDs.Length - 1
                Melsabex.RALDERIA.DA.DVOLocation.InsertRepairLocationType(intManufacturerID, aryLocationTypeIDs(i))
            Next

            txscope.Complete()
        End Using
    End Sub

    ''' <summary>
    ''' Removes the DVO entry for each location ID through the data layer, one call per element.
    ''' </summary>
    Public Sub DeleteLocation(ByVal aryLocationIDs() As Integer)

        Using txscope As New TxScope(System.Transactions.TransactionScopeOption.Required)

            For i As Integer = 0 To aryLocationIDs.Length - 1
                Melsabex.RALDERIA.DA.DVOLocation.Delete(aryLocationIDs(i))
            Next

            txscope.Complete()
        End Using
    End Sub

    ''' <summary>
    ''' Removes each manufacturer/repair-type pair. A failure on any element leaves every earlier
    ''' pair in place, because Complete is not reached.
    ''' </summary>
    Public Sub DeleteRepairLocationType(ByVal intManufacturerID As Integer, ByVal aryLocationTypeIDs() As Integer)
        Using txscope As TxScope = New TxScope(System.Transactions.TransactionScopeOption.Required)
            For i As Integer = 0 To aryLocationTypeIDs.Length - 1
                Melsabex.RALDERIA.DA.DVOLocation.DeleteRepairLocationType(intManufacturerID, aryLocationTypeIDs(i))
            Next
            txscope.Complete()
        End Using
    End Sub

    ''' <summary>
    ''' Counterpart of InsertManagementLocationType. It deletes each manufacturer/management-type
    ''' pair within the same single-transaction pattern.
    ''' </summary>
    Public Sub DeleteManagementLocationType(ByVal intManufacturerID As Integer, ByVal aryLocationTypeIDs() As Integer)

        Using txscope As TxScope = New TxScope(System.Transactions.TransactionScopeOption.Required)
            For i As Integer = 0 To aryLocationTypeIDs.Length - 1
                Melsabex.RALDERIA.DA.DVOLocation.DeleteManagementLocationType(intManufacturerID, aryLocationTypeIDs(i))
            Next

            txscope.Complete()
        End Using
    End Sub

End Class

Imports Melsabex.RALDERIA.DA

''' <summary>
''' Field-level write authority for one event, event source, location and carrier. An empty or
''' absent rule set allows every field.
''' </summary>
Public Class DataAuthority
    Implements IDisposable

    Private _disposed As Boolean = False
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' The tables disposed here are the same instances exposed by the properties or taken from the
    ''' caller's DataSet, so callers must not use them afterwards.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me._disposed Then
            If disposing Then


                'If disposing is true, dispose all managed resources.  
                '       MANAGED RESOURCES ARE NON-NATIVE TYPES.
                '
                'Call dispose on all dispose-able objects.  
                ' When not using statement, must call dispose on it yourself.
                ' This is usually done in the class-level dispose method.
                If (Me.m_dtbDataAuthorityTable IsNot Nothing) Then
                    Me.m_dtbDataAuthorityTable.Dispose()
                End If
                If (Me.m_dtbDataAuthorityFields IsNot Nothing) Then
                    Me.m_dtbDataAuthorityFields.Dispose()
                End If


                Console.WriteLine("Object disposed.")

            End If

            ' Set large fields to null.

            Me.m_dtbDataAuthorityFields = Nothing
            Me.m_dtbDataAuthorityTable = Nothing

            ' Note disposing has been done.
            Me._disposed = True
        End If
    End Sub


    'Read/Write Properties
    Private m_dtbDataAuthorityTable As DataTable
    Public Property DataAuthorityTable() As DataTable
        Get
            Return Me.m_dtbDataAuthorityTable
        End Get
        Set(ByVal value As DataTable)
            Me.m_dtbDataAuthorityTable = value
        End Set
    End Property
    'Read/Write Properties
    Private m_dtbDataAuthorityFields As DataTable
    Public Property DataAuthorityFields() As DataTable
        Get
            Return Me.m_dtbDataAuthorityFields
        End Get
        Set(ByVal value As DataTable)
            Me.m_dtbDataAuthorityFields = value
        End Set
    End Property
    'Read/Write Properties
    Private m_blnIsAnyWritable As Boolean
    ''' <summary>
    ''' True when no distinct fields are listed or at least one of them passes IsAuth.
    ''' </summary>
    Public Property IsAnyWritable() As Boolean
        Get
            Return Me.m_blnIsAnyWritable
        End Get
        Set(ByVal value As Boolean)
            Me.m_blnIsAnyWritable = value
        End Set
    End Property

    'Constructors
    Private Sub New()

    End Sub

    <Obsolete("Deprecated 05/28/2009: Use the other constructor instead.")> _
    Public Sub New(ByRef dstDataAuthorityResults As DataSet)
        Me.New()
        ' Expects the rules in Tables(0) and the distinct field names in Tables(1).
        Me.m_dtbDataAuthorityTable = dstDataAuthorityResults.Tables(0)
        Me.m_dtbDataAuthorityFields = dstDataAuthorityResults.Tables(1)
        If Me.m_dtbDataAuthorityFields.Rows.Count > 0 Then
            'IF CODE DOESN'T HIT THE BREAK, ScreenWritable = 0 = false.
            'MUST FIND WRITE RECORD TO LEAVE AS IS, CAN BE is_hidden or is_readonly
            For Each drwField As DataRow In Me.m_dtbDataAuthorityFields.Rows
                If Me.IsAuth(CType(drwField.Item("fdFieldName"), String)) Then
                    Me.m_blnIsAnyWritable = True
                    Exit For
                End If
            Next
        Else
            Me.m_blnIsAnyWritable = True
        End If

    End Sub

    Public Sub New(ByVal intEventID As Integer, _
                   ByVal intEventSourceID As Integer, _
                   ByVal intLocationID As Integer, _
                   ByVal intCarrierID As Integer)

        Me.New()

        Using dstDataAuthority As DataSet = DA.VehicleDataAuthority.Fetch(intLocationID, intCarrierID, intEventID, intEventSourceID, DA.ResultSetType.DataSet)

            If Not IsNothing(dstDataAuthority) AndAlso dstDataAuthority.Tables.Count > 0 Then
                ' The rule rows come from "DataAuthorityFields" and the field list from
                ' "DistinctFields"; the member names do not match the table names.
                Me.m_dtbDataAuthorityTable = dstDataAuthority.Tables("DataAuthorityFields")
                Me.m_dtbDataAuthorityFields = dstDataAuthority.Tables("DistinctFields")

                If Me.m_dtbDataAuthorityFields.Rows.Count > 0 Then
                    'IF CODE DOESN'T HIT THE BREAK, ScreenWritable = 0 = false.
                    'MUST FIND WRITE RECORD TO LEAVE AS IS, CAN BE is_hidden or is_readonly
                    For Each drwField As DataRow In Me.m_dtbDataAuthorityFields.Rows
                        If Me.IsAuth(CType(drwField.Item("fdFieldName"), String)) Then
                            Me.m_blnIsAnyWritable = True
                            Exit For
                        End If
                    Next

                Else
                    Me.m_blnIsAnyWritable = True
                End If

            Else
                ' No result means no restrictions: empty tables make every IsAuth call return
                ' True.
                Me.m_dtbDataAuthorityTable = New DataTable
                Me.m_dtbDataAuthorityFields = New DataTable
                Me.m_blnIsAnyWritable = True


            End If

        End Using

    End Sub

    ''' <summary>
    ''' A missing or empty table allows the field. Otherwise a field with no row is added to the
    ''' table as writable. This call therefore changes the caller's table, and later lookups see the
    ''' added row.
    ''' </summary>
    Public Shared Function IsAuth(ByRef dtbDataAuth As DataTable, ByVal strFieldName As String) As Boolean

        If IsNothing(dtbDataAuth) OrElse dtbDataAuth.Rows.Count = 0 Then
            Return True
        End If

        Dim drwDataAuthField As DataRow
        drwDataAuthField = dtbDataAuth.NewRow
        drwDataAuthField.Item("fdFieldName") = strFieldName
        drwDataAuthField.Item("fdWritable") = True

        ' Adding the row to the table forces null rows in the grid table when null writable records are in the data auth data table
        If dtbDataAuth.Select("fdFieldName='" & strFieldName & "'").Length = 0 Then
            dtbDataAuth.Rows.Add(drwDataAuthField)
        End If

        ' The first matching row in table order wins. E.g. with rows {A: False}, IsAuth "B" adds
        ' {B: True}: "B" gives True and "A" gives False.
        Dim rows = From drw In dtbDataAuth.AsEnumerable.DefaultIfEmpty(drwDataAuthField) _
                   Where drw.Field(Of String)("fdFieldName").Equals(strFieldName)
        Dim writableRows = (From drw In rows Select drw.Field(Of Boolean)("fdWritable"))

        Return writableRows.FirstOrDefault

    End Function

    ''' <summary>
    ''' Throws after Dispose or when no rule table is set.
    ''' </summary>
    Public Function IsAuth(ByVal strFieldName As String) As Boolean
        If _disposed Then
            Throw New System.ObjectDisposedException("Resource was disposed.")
        End If

        If IsNothing(Me.m_dtbDataAuthorityTable) Then
            Throw New System.InvalidOperationException("No Data Authority Table was set.")
        End If

        Return IsAuth(Me.m_dtbDataAuthorityTable, strFieldName)

    End Function

End Class

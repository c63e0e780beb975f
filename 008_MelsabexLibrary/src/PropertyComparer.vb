' Sorts objects by an ordered list of property names, each with an ascending or descending
' direction. Every constructor funnels into the one that stores a PropertyComparerItem array, and
' Compare walks that array as successive sort keys. Property values are read by reflection, first
' from the object's own type and then from its interfaces, and must implement IComparable.
Imports System.Reflection

Public Class PropertyComparer
    Implements IComparer

    ''' <summary>
    ''' Sort keys in priority order; an earlier key decides unless its values compare equal.
    ''' </summary>
    Private m_aryItems() As PropertyComparerItem

#Region "Constructors"

    Public Sub New(ByVal strPropertyName As String, Optional ByVal enmDirection As PropertyComparerDirection = PropertyComparerDirection.ASC)
        Me.New(New PropertyComparerItem(strPropertyName, enmDirection))
    End Sub
    Public Sub New(ByVal objPropertyComparerItem As PropertyComparerItem)
        MyClass.New(New PropertyComparerItem() {objPropertyComparerItem})
    End Sub
    Public Sub New(ByVal aryPropertyNames() As String, ByVal aryDirections() As PropertyComparerDirection)
        Me.New(CreateItemArray(aryPropertyNames, aryDirections))
    End Sub
    Public Sub New(ByVal aryPropertyComparerItems() As PropertyComparerItem)
        m_aryItems = aryPropertyComparerItems
    End Sub

#End Region

    ''' <summary>
    ''' Returns the first non-zero key result, so later keys only break ties; with no keys it
    ''' returns 0. Example: keys Name ASC, Age DESC, x = (Name "A", Age 30) and y = (Name "A", Age
    ''' 20): Name gives 0, Age gives 1, negated to -1, so x sorts first.
    ''' </summary>
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        For intLcvPropertyItem As Integer = 0 To m_aryItems.Length - 1
            Dim objCurrentItem As PropertyComparerItem = m_aryItems(intLcvPropertyItem)
            ' x's value does the comparing, so its CompareTo decides how y's value, possibly of
            ' another type, is handled.
            Dim intLocalResult As Integer = ( _
                GetPropertyValue(x, objCurrentItem.Name).CompareTo( _
                GetPropertyValue(y, objCurrentItem.Name)))
            If objCurrentItem.Direction = PropertyComparerDirection.DESC Then
                intLocalResult = intLocalResult * -1
            End If
            If intLocalResult <> 0 Then Return intLocalResult
        Next
        Return 0
    End Function

    Private Shared Function CreateItemArray( _
        ByVal aryNames() As String, _
        ByVal aryDirections() As PropertyComparerDirection) _
        As PropertyComparerItem()

        ' Names and directions pair up by index, so mismatched lengths are rejected before any
        ' item is built.
        If aryNames.Length <> aryDirections.Length Then
            Throw New Exception("Unequal number of names and directions")
        End If
        Dim aryItems(aryNames.Length - 1) As PropertyComparerItem
        For intLcvItem As Integer = 0 To aryItems.Length - 1
            aryItems(intLcvItem) = New PropertyComparerItem( _
                aryNames(intLcvItem), aryDirections(intLcvItem))
        Next
        Return aryItems
    End Function

    Private Shared Function GetPropertyValue(ByVal obj As Object, _
        ByVal strPropertyName As String) As IComparable

        Dim objPropertyInfo As PropertyInfo = GetProperty( _
            obj.GetType, strPropertyName)

        If objPropertyInfo Is Nothing Then
            ' The first interface declaring a matching property wins.
            For Each objLocalInterface As Type In obj.GetType.GetInterfaces
                objPropertyInfo = GetProperty(objLocalInterface, strPropertyName)
                If Not objPropertyInfo Is Nothing Then Exit For
            Next
        End If

        If objPropertyInfo Is Nothing Then
            Throw New Exception( _
                "Object does not have property " & strPropertyName)
        End If

        Dim objValue As Object = objPropertyInfo.GetValue(obj, Nothing)
        ' A property value of Nothing fails this test too, so null values throw instead of
        ' sorting.
        If Not TypeOf objValue Is IComparable Then
            Throw New Exception( _
                "Property " & strPropertyName & " is not IComparable")
        End If
        Return CType(objValue, IComparable)
    End Function

    ' Filter on only non-indexed properties with matching name
    Private Shared Function GetProperty(ByVal typ As Type, ByVal strPropertyName As String) As PropertyInfo
        For Each objPropertyItem As PropertyInfo In typ.GetProperties
            ' Indexed properties are skipped because they cannot be read without index arguments.
            If objPropertyItem.Name = strPropertyName AndAlso _
                objPropertyItem.GetIndexParameters.Length = 0 Then
                Return objPropertyItem
            End If
        Next
        Return Nothing
    End Function
End Class
''' <summary>
''' One sort key: a property name and its direction.
''' </summary>
Public Structure PropertyComparerItem

    Public Name As String
    Public Direction As PropertyComparerDirection

    Public Sub New(ByVal strName As String, ByVal enmDirection As PropertyComparerDirection)
        Name = strName
        Direction = enmDirection
    End Sub
End Structure

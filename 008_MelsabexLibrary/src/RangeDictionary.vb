#Region " Imports "


#End Region

''' <summary>
''' RangeDictionary allows you to create a collection of values keyed by ranges.
''' For example, you can use this class to create a set of ranges that correspond
''' to tax brackets. Any sub objects that are added to this collection item
''' are sorted. The collection accepts a key value as an argument to an
''' indexer and will return the corresponding sub object even if the key value
''' is on a range boundary.
''' </summary>
Public Class RangeDictionary

#Region " Data Members "

    ''' <summary>
    ''' Items are kept in insertion order. The array is Nothing until the first Add and again
    ''' after Clear.
    ''' </summary>
    Private m_aryItems() As RangeDictionaryItem

#End Region

#Region " Functions "

    ''' <summary>
    ''' Use this method to add items to the RangeDictionary
    ''' </summary>
    Public Sub Add(ByVal objKeyRange As Range, ByVal objValue As [Object])

        'If this is the first item create an array with one item
        If m_aryItems Is Nothing Then
            ReDim m_aryItems(0)
        Else
            ' Every Add copies the whole array to grow it by one slot, so adding n items costs
            ' on the order of n squared element copies.
            ReDim Preserve m_aryItems(UBound(m_aryItems) + 1)
        End If

        'Add new item
        m_aryItems(UBound(m_aryItems)) = New RangeDictionaryItem(objKeyRange, objValue)

    End Sub

#End Region

#Region " Properties "

    ''' <summary>
    ''' Use this property to query the collection for a range that contains
    ''' the value passed in. 
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal objKey As [Object]) As RangeDictionaryItem()
        Get
            ' This stays Nothing when no range matches, so callers get Nothing rather than an
            ' empty array.
            Dim aryMatch() As RangeDictionaryItem

            If Not m_aryItems Is Nothing Then
                Dim intIndex As Int32

                ' Every range is tested, so overlapping ranges each contribute a match, listed
                ' in insertion order.
                For intIndex = 0 To ((m_aryItems.Length - 1))
                    'Determine if the key is within any of the ranges 
                    If m_aryItems(intIndex).Range.Contains(objKey) Then
                        If aryMatch Is Nothing Then
                            ReDim aryMatch(0)
                        Else
                            ReDim Preserve aryMatch(UBound(aryMatch) + 1)
                        End If
                        aryMatch(UBound(aryMatch)) = m_aryItems(intIndex)
                    End If
                Next

                Return aryMatch

            End If

        End Get
    End Property

    ''' <summary>
    ''' Returns the items that are part of this collection
    ''' </summary>
    Public ReadOnly Property Items() As RangeDictionaryItem()
        Get
            ' Returns the internal array itself, not a copy. It is Nothing when the collection
            ' is empty.
            Return m_aryItems
        End Get
    End Property

    ''' <summary>
    ''' The number of items in the collection.
    ''' </summary>
    Public ReadOnly Property Count() As Int32
        Get
            ' When the collection is empty the getter falls through and returns the Int32
            ' default of 0.
            If Not m_aryItems Is Nothing Then
                Return m_aryItems.Length
            End If
        End Get
    End Property

#End Region

#Region " Public Methods "

    Public Sub Clear()
        If Not m_aryItems Is Nothing Then
            m_aryItems = Nothing
        End If
    End Sub

#End Region

End Class

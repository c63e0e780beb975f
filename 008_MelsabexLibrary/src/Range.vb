''' <summary>
''' A range of comparable values, each bound inclusive or exclusive. The constructor does not check
''' that the lower bound is at most the upper bound.
''' </summary>
Public Class Range
    Implements IComparable

#Region "Class Variables"

    Private m_objLowerBound As IComparable
    Private m_blnLowerBoundInclusive As Boolean
    Private m_objUpperBound As IComparable
    Private m_blnUpperBoundInclusive As Boolean

#End Region

#Region "Public Contructors"

    Public Sub New(ByVal objLowerBound As IComparable, ByVal blnLowerBoundInclusive As Boolean, _
                   ByVal objUpperBound As IComparable, ByVal blnUpperBoundInclusive As Boolean)
        If objLowerBound Is Nothing Then
            Throw New ArgumentNullException("objLowerBound")
        End If
        If objUpperBound Is Nothing Then
            Throw New ArgumentNullException("objUpperBound")
        End If
        m_objLowerBound = objLowerBound
        m_blnLowerBoundInclusive = blnLowerBoundInclusive
        m_objUpperBound = objUpperBound
        m_blnUpperBoundInclusive = blnUpperBoundInclusive
    End Sub

#End Region

#Region "ToString"

    Public Overrides Function ToString() As String
        ' Exclusive bounds add "<" or ">" inside the parentheses. For example, lower 5 inclusive
        ' and upper 10 exclusive give "(5-10>)". Equal bounds print one value, as in "(5)".
        Dim strFriendly As String = _
            IIf(m_blnLowerBoundInclusive, "(", "(<") & m_objLowerBound.ToString
        If m_objLowerBound.CompareTo(m_objUpperBound) <> 0 Then
            strFriendly = strFriendly & "-" & m_objUpperBound.ToString
        End If

        Return strFriendly & _
            IIf(m_blnUpperBoundInclusive, ")", ">)")
    End Function

#End Region

#Region "Contains"

    Public Function [Contains](ByVal obj As Object) As Boolean
        Dim intDummy As Integer
        Return Contains(obj, intDummy)
    End Function

    ''' <summary>
    ''' intDetailedResult is -1 below the range, 1 above it and 0 inside.
    ''' </summary>
    Public Function [Contains](ByVal obj As Object, ByRef intDetailedResult As Integer) As Boolean
        intDetailedResult = DetailedContains(obj)
        Return intDetailedResult = 0
    End Function

    Private Function DetailedContains(ByVal obj As Object) As Integer
        ' The bound's own CompareTo is used, so obj must be a type that bound accepts.
        ' Integer.CompareTo throws ArgumentException for a Long.
        Dim intCompareResultWithLowerBound As Integer = m_objLowerBound.CompareTo(obj)

        If intCompareResultWithLowerBound > 0 Then
            Return -1 ' Obj < Lower bound

        ElseIf intCompareResultWithLowerBound = 0 Then
            ' An inclusive lower bound equal to obj is checked against the upper bound, then falls
            ' through to the function's default result 0, meaning contained.
            If Not m_blnLowerBoundInclusive Then
                Return -1 ' Obj = ExclusiveLowerBound
            End If
            Dim intCompareUpperAtLower As Integer = m_objUpperBound.CompareTo(obj)
            If intCompareUpperAtLower < 0 OrElse _
                (intCompareUpperAtLower = 0 AndAlso Not m_blnUpperBoundInclusive) Then
                Return 1 ' Obj > Upper bound or Obj = ExclusiveUpperBound
            End If

        Else
            ' Check against higher
            Dim intCompareResultWithUpperBound As Integer = m_objUpperBound.CompareTo(obj)
            If intCompareResultWithUpperBound < 0 Then
                Return 1 ' Obj > Upper bound

            ElseIf intCompareResultWithUpperBound = 0 Then
                ' An inclusive upper bound equal to obj also falls through to the default result
                ' 0.
                If Not m_blnUpperBoundInclusive Then
                    Return 1 ' Obj = ExclusiveUpperBound
                End If

            Else
                Return 0
            End If
        End If

    End Function

#End Region

#Region "IComparable"

    ''' <summary>
    ''' Orders by lower bound, then inclusive lower before exclusive lower, then by upper bound,
    ''' then exclusive upper before inclusive upper. For example, [5,10) &lt; [5,10] &lt; (5,10].
    ''' Bounds of mismatched types throw from their own CompareTo.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo

        If Not TypeOf obj Is Range Then
            Throw New ArgumentException("Not of type " & GetType(Range).FullName, "obj")
        End If

        Dim rangeOther As Range = CType(obj, Range)

        '// Compare the lower bounds
        Dim intCompareLowerBound As Integer = _
            m_objLowerBound.CompareTo(rangeOther.m_objLowerBound)

        If intCompareLowerBound <> 0 Then
            Return intCompareLowerBound

        ElseIf m_blnLowerBoundInclusive <> rangeOther.m_blnLowerBoundInclusive Then
            ' if the lower bounds are inclusive/exclusive to different degre
            ' then include inclusive classes first.  E.g.
            '   A: "inclusive 5" contains {x >= 5}
            '   B: "exclusive 5" contains {x > 5}
            '   hence {"inclusive 5" < "exclusive 5"}
            If m_blnLowerBoundInclusive Then
                Return -1
            Else
                Return 1
            End If

        Else
            '// Compare the upper bounds
            Dim intCompareUpperBound As Integer = _
                m_objUpperBound.CompareTo(rangeOther.m_objUpperBound)

            If intCompareUpperBound <> 0 Then
                Return intCompareUpperBound

            ElseIf m_blnUpperBoundInclusive <> rangeOther.m_blnUpperBoundInclusive Then
                ' if the upper bounds are inclusive/exclusive to different degre
                ' then include exclusive classes first.  E.g.
                '   A: "inclusive 5" contains {x <= 5}
                '   B: "exclusive 5" contains {x < 5}
                '   hence {"inclusive 5" > "exclusive 5"}
                If m_blnUpperBoundInclusive Then
                    Return 1
                Else
                    Return -1
                End If

            End If

        End If

        ' Exact equality
        Return 0
    End Function

#End Region

End Class

Imports System.Runtime.CompilerServices

''' <summary>
''' Extensions are essentially augmentations to existing classes, so we are overloading
''' system at some level. Some of these would normally go into their respective namespaces
''' but we are going to write Extension Methods which, while being functionally equivalent
''' to library routines, are stylistically equivalent to other functions "inside" the class.
''' 
''' This is analogous to "This = That.ItemValue", as opposed to "ItemValue(This, That)."
''' </summary>
''' <remarks></remarks>
Public Module Extensions

    '//@name:ToValue
    '//@Description:Casts generic object to a primitive, taking into account Nothing
    '//    and DBNull.
    '//@Parameters:objSource:Source Object
    '//@Locality:Public
    '//@Assumes:
    '//@Returns:Primitive Type
    '//@Effects:Casts object to either a primitive or an empty object.
    '//@Throws:Invalid Cast Exception
    '//@History:
    '//2008.03.18    Me    Created.
    '//@EndHeader
    <Extension()> Public Function ToValue(Of T)(ByVal objSource As Object) As T

        ' The replacement is Nothing, which becomes the default of T: 0 for numbers, False for
        ' Boolean, Nothing for reference types.
        Return ToValue(Of T)(objSource, Nothing)

    End Function

    <Extension()> Public Function ToValue(Of T)(ByVal objSource As Object, ByVal tReplacementValue As T) As T

        ' A Nothing comparison value never equals a non-null source, so only Nothing and DBNull
        ' take the replacement.
        Return ToValue(Of T)(objSource, tReplacementValue, Nothing)

    End Function

    ''' <summary>
    ''' Nothing, DBNull or a value equal to the comparison value returns the replacement. Equals
    ''' runs on the source, so a boxed Integer 0 does not match a Long 0. Any other value is cast to
    ''' T, and a failed cast throws.
    ''' </summary>
    <Extension()> Public Function ToValue(Of T)(ByVal objSource As Object, ByVal tReplacementValue As T, ByVal objComparisonValue As Object) As T

        'check for nothing or db null or comparison value
        If IsNothing(objSource) OrElse IsDBNull(objSource) OrElse objSource.Equals(objComparisonValue) Then
            Return tReplacementValue
        Else
            'cast object to primative
            Return CType(objSource, T)
        End If

    End Function

    ''' <summary>
    ''' Only cast and overflow failures fall back to the replacement; every other exception
    ''' propagates. No comparison value is applied here.
    ''' </summary>
    <Extension()> Public Function TryToValue(Of T)(ByVal objSource As Object, ByVal tReplacementValue As T) As T
        Try
            Return ToValue(Of T)(objSource, tReplacementValue, Nothing)
        Catch e As System.InvalidCastException
            Return tReplacementValue
        Catch e As System.OverflowException
            Return tReplacementValue
        Catch e As Exception
            ' Throw without an argument keeps the original stack trace.
            Throw
        End Try
    End Function


    <Obsolete("Deprecated; use the ReplaceNull method instead."), Extension()> Public Function ItemValue(Of T)(ByRef drwSource As DataRow, ByVal strColumnName As String) As T

        Return ToValue(Of T)(drwSource(strColumnName))

    End Function

    ''' <summary>
    ''' The replacement covers null column values only; an unknown column name still throws from the
    ''' row indexer.
    ''' </summary>
    <Extension()> Public Function ReplaceNull(Of T)(ByVal drwSource As DataRow, ByVal strColumnName As String) As T

        Return ToValue(Of T)(drwSource(strColumnName))

    End Function

    <Obsolete("Deprecated; use the ReplaceNull method instead."), Extension()> Public Function [IsNull](Of T)(ByRef drwSource As DataRow, ByVal strColumnName As String) As T

        Return ToValue(Of T)(drwSource(strColumnName))

    End Function

    <Obsolete("Deprecated; use the ReplaceNull method instead."), Extension()> Public Function ItemValue(Of T)(ByRef drwSource As DataRow, ByVal strColumnName As String, ByVal tDefaultValue As T) As T

        Return ToValue(Of T)(drwSource(strColumnName), tDefaultValue)

    End Function

    <Extension()> Public Function ReplaceNull(Of T)(ByVal drwSource As DataRow, ByVal strColumnName As String, ByVal tReplacementValue As T) As T

        Return ToValue(Of T)(drwSource(strColumnName), tReplacementValue)

    End Function

    <Obsolete("Deprecated; use the ReplaceNull method instead."), Extension()> Public Function [IsNull](Of T)(ByRef drwSource As DataRow, ByVal strColumnName As String, ByVal tReplacementValue As T) As T

        Return ToValue(Of T)(drwSource(strColumnName), tReplacementValue)

    End Function

    <Obsolete("Deprecated; use the ReplaceNull method instead."), Extension()> Public Function ItemValue(Of T)(ByRef drdSource As SqlClient.SqlDataReader, ByVal strColumnName As String) As T

        Return ToValue(Of T)(drdSource(strColumnName))

    End Function

    ''' <summary>
    ''' Takes IDataReader, so any provider's reader works. The reader must already be positioned on
    ''' a row by Read.
    ''' </summary>
    <Extension()> _
    Public Function ReplaceNull(Of T)(ByVal drdSource As IDataReader, ByVal strColumnName As String) As T
        Return ToValue(Of T)(drdSource(strColumnName))
    End Function

    <Obsolete("Deprecated; use the ReplaceNull method instead."), Extension()> Public Function [IsNull](Of T)(ByRef drdSource As SqlClient.SqlDataReader, ByVal strColumnName As String) As T

        Return ToValue(Of T)(drdSource(strColumnName))

    End Function

    <Obsolete("Deprecated; use the ReplaceNull method instead."), Extension()> Public Function ItemValue(Of T)(ByRef drdSource As SqlClient.SqlDataReader, ByVal strColumnName As String, ByVal tDefaultValue As T) As T

        Return ToValue(Of T)(drdSource(strColumnName), tDefaultValue)

    End Function

    <Extension()> Public Function ReplaceNull(Of T)(ByVal drdSource As IDataReader, ByVal strColumnName As String, ByVal tReplacementValue As T) As T

        Return ToValue(Of T)(drdSource(strColumnName), tReplacementValue)

    End Function


    '//@name:ToDBNull
    '//@Description:Creates a DbNull out of the value, if set to null
    '//@Parameters:TVariable
    '//@Locality:Private()
    '//@Assumes:
    '//@Returns:Object
    '//@Effects:
    '//@Throws:
    '//@History:
    '//2008.02.25    Me     Created.
    '//@EndHeader
    <Extension()> Public Function ToDBNull(Of T)(ByVal tSource As T) As Object

        'return
        Return ToDBNull(tSource, Nothing)

    End Function

    ''' <summary>
    ''' Nothing, the comparison value and also the default of T all map to DBNull, so 0, False or
    ''' DateTime.MinValue are stored as null. Example: 0.ToDBNull() and 5.ToDBNull(5) give
    ''' DBNull.Value, while 5.ToDBNull() gives 5. An empty string is not the default, so it is kept
    ''' unless it is passed as the comparison value.
    ''' </summary>
    <Extension()> Public Function ToDBNull(Of T)(ByVal tSource As T, ByVal objNullComparisonValue As T) As Object

        'declare
        Dim tDefault As T

        'assign
        tDefault = Nothing

        'react
        If IsNothing(tSource) OrElse tSource.Equals(objNullComparisonValue) OrElse tSource.Equals(tDefault) Then
            Return DBNull.Value
        Else
            Return tSource
        End If

    End Function


    <Extension()> Public Function ToDBNull(Of T)(ByVal drwSource As DataRow, ByVal strColumnName As String) As Object

        'return
        If IsDBNull(drwSource(strColumnName)) Then Return DBNull.Value
        Return CType(drwSource(strColumnName), T).ToDBNull()

    End Function

    <Extension()> Public Function ToDBNull(Of T)(ByVal drwSource As DataRow, ByVal strColumnName As String, ByVal objNullComparisonValue As T) As Object

        'return
        If IsDBNull(drwSource(strColumnName)) Then Return DBNull.Value
        Return CType(drwSource(strColumnName), T).ToDBNull(objNullComparisonValue)

    End Function

    ''' <summary>
    ''' Text that IsDate rejects yields Nothing, which for DateTime is DateTime.MinValue. IsDate and
    ''' CDate both read the current culture's date formats.
    ''' </summary>
    <Extension()> Public Function ToDateMinValue(ByVal strSource As String) As DateTime

        'react
        If Not IsDate(strSource) Then
            'return
            Return Nothing
        Else
            Return CDate(strSource)
        End If

    End Function

    'string to type...
    '//@name:FromStringToType
    '//@Description:Converts a string to a primative type.
    '//@Parameters::strSource:Source string
    '//@Parameters::tReplacementValue:Default value to be returned, if string is null
    '//@Parameters::objComparisonValue:Comparison value to check against
    '//@Locality:Private
    '//@Assumes:
    '//@Returns:Type
    '//@Effects:
    '//@Throws:
    '//@History:
    '//2009.04.28    Me     Created.
    '//@EndHeader
    <Extension()> Public Function FromStringToType(Of T)(ByVal strSource As String) As T

        Return FromStringToType(Of T)(strSource, Nothing)

    End Function

    <Extension()> Public Function FromStringToType(Of T)(ByVal strSource As String, ByVal tReplacementValue As T) As T

        Return FromStringToType(Of T)(strSource, tReplacementValue, Nothing)

    End Function

    ''' <summary>
    ''' Nothing and empty strings return the replacement before any cast, so "" never reaches a
    ''' numeric conversion. Whitespace such as " " is not empty and goes on to ToValue.
    ''' </summary>
    <Extension()> Public Function FromStringToType(Of T)(ByVal strSource As String, ByVal tReplacementValue As T, ByVal objComparisonValue As Object) As T

        'react
        If String.IsNullOrEmpty(strSource) Then
            'assign replacement value
            Return tReplacementValue
        Else
            Return ToValue(Of T)(strSource, tReplacementValue, objComparisonValue)
        End If


    End Function


    <Obsolete("This method is under review. Do not use.")> Public Function DeNull(ByVal s As Object, ByVal objDefault As Type) As Object

        'declare
        Dim objReplacement As Object = If(objDefault IsNot Nothing AndAlso objDefault.IsValueType, Activator.CreateInstance(objDefault), Nothing)

        'react
        If IsDBNull(s) OrElse IsNothing(s) Then
            'take the default type
            Return Convert.ChangeType(objReplacement, objDefault)
        Else
            Return s
        End If

    End Function

    ''' <summary>
    ''' The length is clamped to the end of the string, and a start at or past the end gives
    ''' Nothing. Example: "abcdef", 2, 10 gives "cdef"; "abc", 3, 1 gives Nothing. A negative start
    ''' or a Nothing string still throws.
    ''' </summary>
    <Extension()> Public Function SubstringSafeSelect(ByVal strSegment As String, ByVal intStartIndex As Integer, ByVal intLength As Integer) As String

        If strSegment.Length > intStartIndex Then
            If strSegment.Length > intStartIndex + intLength Then
                SubstringSafeSelect = strSegment.Substring(intStartIndex, intLength)
            Else
                SubstringSafeSelect = strSegment.Substring(intStartIndex, strSegment.Length - intStartIndex)
            End If
        Else
            SubstringSafeSelect = Nothing
        End If

    End Function

    ''' <summary>
    ''' A Nothing table gives an empty string, not Nothing. WriteXml throws if the table has no
    ''' TableName.
    ''' </summary>
    <Extension()> Public Function GetXML(ByVal dtb As DataTable) As String
        Dim strResult As String
        Dim txw As IO.TextWriter

        strResult = ""

        If dtb IsNot Nothing Then
            txw = New IO.StringWriter
            Try
                dtb.WriteXml(txw)
                strResult = txw.ToString
            Finally
                ' Runs even when WriteXml throws, so the writer is always released.
                txw.Dispose()
            End Try
        End If

        Return strResult
    End Function

End Module

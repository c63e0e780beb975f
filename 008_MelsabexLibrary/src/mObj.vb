Imports System.Collections.Specialized
Imports System.Web
Imports System.Xml
Imports System.IO

Public Module mObj


    '//@Name:ToXMLString
    '//@Description:Returns the data set as an XML stream.
    '//@Parameters:dst:Source data set
    '//@Locality:Friend
    '//@Assumes:Standard Library Loaded
    '//@Returns:String
    '//@Effects:
    '//@Throws:None
    '//@History:
    '//2007.06.18    Me    Created.
    '//@EndHeader
    Public Function ToXMLString(ByVal dst As DataSet) As String

        Dim strOut As String
        Dim txw As IO.TextWriter

        strOut = ""

        ' A Nothing data set gives an empty string. WriteXml with only a writer uses
        ' XmlWriteMode.IgnoreSchema, so column types are not written and a reader must infer them.
        If Not (dst Is Nothing) Then

            txw = New IO.StringWriter
            Try

                dst.WriteXml(txw)
                strOut = txw.ToString
            Finally

                ' In Finally so the writer is released even if WriteXml throws.
                txw.Dispose()
            End Try


        End If

        Return strOut

    End Function

    '//@name:ToXMLString
    '//@Description:Returns a data table as an XML stream.
    '//@Parameters:dtb:Source data table
    '//@Locality:Friend
    '//@Assumes:Standard Library Imported
    '//@Returns:String
    '//@Effects:
    '//@Throws:None
    '//@History:
    '//2008.01.02    Me     Created.
    '//@EndHeader
    <Obsolete("Deprecated; use the GetXML method on modExtensions instead.")> Public Function ToXMLString(ByVal dtb As DataTable) As String

        ' Same behaviour as GetXML in Extensions.
        Dim strOut As String
        Dim txw As IO.TextWriter

        strOut = ""

        If Not (dtb Is Nothing) Then
            txw = New IO.StringWriter
            Try
                dtb.WriteXml(txw)
                strOut = txw.ToString
            Finally
                txw.Dispose()
            End Try

        End If

        Return strOut

    End Function

    '//@name:PlugValues
    '//@Description:
    '//@Parameters::drw:
    '//@Parameters::aryFields:
    '//@Parameters::aryValues:
    '//@Locality:Public
    '//@Assumes:Standard Library Loaded
    '//@Effects:Plugs values into a rows array fields...
    '//@Throws:None
    '//@History:
    '//2007.05.01    Me     Created.
    '//@EndHeader
    Public Function PlugValues(ByVal drw As DataRow, ByVal aryFields() As String, ByVal aryValues() As Object) As DataRow

        ' Only the first Min(fields, values) pairs are written, and extras on either side are
        ' ignored. Example: three fields and two values set just the first two columns. The row is
        ' changed in place and the same row is returned.
        For i As Integer = 0 To Math.Min(aryFields.Length, aryValues.Length) - 1
            drw(aryFields(i)) = aryValues(i)
        Next

        'return the row
        Return drw

    End Function

    '//@name:FromString
    '//@Description:Returns a hash table from a delimited string.
    '//@Parameters::htb:Destination hash
    '//@Parameters::str:Source string
    '//@Parameters::strDelim:Delimiter, optional
    '//@Locality:
    '//@Assumes:Standard Library Loaded
    '//@Effects:
    '//@Throws:
    '//@History:
    '//2007.04.06    Me     Created.
    '//@EndHeader
    Public Sub FromString(ByRef htb As Hashtable, ByVal str As String, Optional ByVal strDelim As String = vbCrLf)


        'react
        If htb IsNot Nothing Then

            'clear
            htb.Clear()

            ' Split treats the delimiter as a set of characters, so the default CrLf splits on CR
            ' and LF separately and leaves empty entries between lines. Those have no "=" and are
            ' skipped below.
            Dim aryKeyValues() As String = str.Split(strDelim.ToCharArray)
            If aryKeyValues IsNot Nothing Then

                'for each key value pair
                For Each keyValue As String In aryKeyValues

                    'find
                    Dim intEQ As Integer = keyValue.IndexOf("="c)
                    ' Entries without "=" are dropped, and intEQ marks the first "=" only.
                    If intEQ >= 0 Then

                        Dim strKey As String = uObj.SubStr(keyValue, 0, intEQ)
                        Dim strValue As String = uObj.SubStr(keyValue, intEQ + 1, keyValue.Length)
                        ' Add throws on a repeated key, leaving the already cleared table partly
                        ' refilled.
                        htb.Add(strKey, strValue)


                    End If

                Next

            End If

        End If


    End Sub

    '//@name:KeysToArray
    '//@Description:Converts a hash of keys to an array.
    '//@Parameters::htb:Source hash
    '//@Locality:Friend
    '//@Assumes:Standard Library Loaded
    '//@Returns:Object[]
    '//@Effects:
    '//@Throws:None
    '//@History:
    '//2007.08.08    Me     Created.
    '//@EndHeader
    Public Function KeysToArray(ByRef htb As Hashtable) As Object()

        'Declare
        Dim aryKeys() As Object
        ' A Nothing hash table gives an empty array, never Nothing.
        aryKeys = New Object() {}

        'react
        If htb IsNot Nothing Then

            'dimension
            ReDim aryKeys(htb.Keys.Count - 1)

            'loop
            For i As Integer = 0 To aryKeys.Length - 1

                aryKeys(i) = htb.Keys(i)

            Next

        End If

        'return
        Return aryKeys

    End Function

    '//@name:ValuesToArray
    '//@Description:Converts a hash of values to an array.
    '//@Parameters::htb:Source hash
    '//@Locality:Friend
    '//@Assumes:Standard Library Loaded
    '//@Returns:Object[]
    '//@Effects:
    '//@Throws:None
    '//@History:
    '//2007.08.16    Me     Created.
    '//@EndHeader
    Public Function ValuesToArray(ByRef htb As Hashtable) As Object()

        'Declare
        Dim aryValues() As Object
        ' A Nothing hash table gives an empty array, never Nothing.
        aryValues = New Object() {}

        'react
        If htb IsNot Nothing Then

            'dimension
            ReDim aryValues(htb.Keys.Count - 1)

            'loop
            For i As Integer = 0 To aryValues.Length - 1

                aryValues(i) = htb(htb.Keys(i))

            Next

        End If

        'return
        Return aryValues

    End Function


    '//@name:ToStrings
    '//@Description:Converts an object array to a string array.
    '//@Parameters::ary:Source object array
    '//@Locality:Friend
    '//@Assumes:
    '//@Returns:String Array
    '//@Effects:
    '//@Throws:None
    '//@History:
    '//2008.06.15    Me     Created.
    '//@EndHeader
    Public Function ToStrings(ByVal ary As Object()) As String()

        'Declare
        Dim aryStrings() As String
        ' A Nothing input gives an empty array; otherwise there is one string per element.
        aryStrings = New String() {}

        'react
        If ary IsNot Nothing Then

            'dimension
            ReDim aryStrings(ary.Length - 1)

            'loop
            For i As Integer = 0 To aryStrings.Length - 1

                aryStrings(i) = uObj.ToStr(ary(i))

            Next

        End If

        'return
        Return aryStrings

    End Function

    '//@name:De0
    '//@Description:Returns the string array, or an empty array if it is Nothing.
    '//@Parameters::ary:Source string array
    '//@Locality:Friend
    '//@Assumes:
    '//@Returns:String Array
    '//@Effects:
    '//@Throws:None
    '//@History:
    '//2008.06.15    Me     Created.
    '//@EndHeader
    Public Function De0(ByVal ary() As String) As String()

        'react
        If ary Is Nothing Then

            'return
            Return New String() {}

        Else

            'return
            Return ary

        End If

    End Function


    '//@name:Copy
    '//@Description:Copies an instance of IOrderedDictionary
    '//@Parameters::objDict:IOrderedDictionary - source dictionary
    '//@Locality:Private
    '//@Assumes:
    '//@Returns:Objects.OrderedDictionary
    '//@Effects:
    '//@Throws:no throw
    '//@History:
    '//2007.10.05    Me    Created.
    '//@EndHeader
    Public Function Copy(ByVal objDict As IOrderedDictionary) As OrderedDictionary

        'declare
        Dim objDictionary As New OrderedDictionary

        'for each item...
        If objDict IsNot Nothing Then

            ' Entries are added in the source's order; a Nothing source gives an empty dictionary.
            For i As Integer = 0 To objDict.Count - 1

                'add the item
                objDictionary.Add(objDict.Keys(i), objDict.Values(i))

            Next

        End If

        'return
        Return objDictionary

    End Function

    '//@name:ToSpParamStr
    '//@Description:Creates a paramater string out of an IDictionary entry.
    '//@Parameters::obj:Source dictionary
    '//@Locality:Friend()
    '//@Assumes:
    '//@Returns:String
    '//@Effects:
    '//@Throws:
    '//@History:
    '//2009.03.16    Me     Created.
    '//@EndHeader
    Public Function ToSpParamStr(ByRef obj As IDictionary) As String

        ' Builds "key=value" pairs joined by commas, with each value passed through SqlStr.
        ' Example: keys a and b give "a=<SqlStr of a's value>,b=<SqlStr of b's value>". Nothing or
        ' an empty dictionary gives "".
        Dim strArg As String
        strArg = ""

        If obj IsNot Nothing Then
            If obj.Keys.Count > 0 Then
                'first entry
                strArg = strArg & String.Format("{0}={1}", obj.Keys(0), uDB.SqlStr(obj(obj.Keys(0))))
            End If
            ' Starts at 1 because entry 0 was written above without a leading comma.
            For i As Integer = 1 To obj.Keys.Count - 1
                strArg = strArg & "," & String.Format("{0}={1}", obj.Keys(i), uDB.SqlStr(obj(obj.Keys(i))))
            Next
        End If


        'return 
        Return strArg

    End Function

End Module

Public Class uMelsabex
    Public Shared CONFIGKEY_DATASOURCE As String = "MELSABEX/Melsabex.Data/@key"
End Class

' Writes values into an XML tree addressed by slash-separated element paths, creating missing
' elements along the way. SetXmlChildElements splits each PairSO.Name on XPathSeparator, and
' ParseElemName splits each step into a name and a position at XPathElemNameSeparator.
' CheckChildElement then finds or appends that child in the parent's namespace, and the walk
' descends into it. The separators are shared mutable fields, so changing them affects every later
' call.
Imports System.Xml

Public Class uXML
   Public Shared XPathElemNameSeparator As Char = "#"c
   Public Shared XPathSeparator As Char = "/"c
   ''' <summary>
   ''' An XmlDocument passed in has no OwnerDocument, so it gets Nothing.
   ''' </summary>
   Public Shared Function GetXMLNameSpaceManager(ByVal objNode As XmlNode) As XmlNamespaceManager
      Dim objXmlNS As XmlNamespaceManager = Nothing
      If Not (objNode.OwnerDocument Is Nothing) Then
         objXmlNS = New XmlNamespaceManager(objNode.OwnerDocument.NameTable)
      End If
      Return objXmlNS
   End Function

   ''' <summary>
   ''' The "ns" prefix is bound to the parent's namespace because an unprefixed XPath name matches
   ''' only elements with no namespace. Index -1 always appends a new child. An index at or past the
   ''' count appends children until it exists: one existing child with index 3 appends three and
   ''' returns the last. Otherwise the existing child is returned.
   ''' </summary>
   Public Shared Function CheckChildElement(ByRef objParentNode As XmlNode, ByVal strElemName As String, Optional ByVal intIndex As Integer = 0) As XmlElement
      If objParentNode.OwnerDocument Is Nothing Then
         Throw New Exception("Cannot create new node, because owner document is not assigned")
      End If
      Dim objXmlNS As XmlNamespaceManager = uXML.GetXMLNameSpaceManager(objParentNode)
      objXmlNS.AddNamespace("ns", objParentNode.NamespaceURI)
      Dim objElem As XmlElement = Nothing
      Dim lstNodes As XmlNodeList = objParentNode.SelectNodes("ns:" + strElemName, objXmlNS)
      If intIndex = -1 Then
         Dim nd As XmlElement = objParentNode.OwnerDocument.CreateElement(strElemName, objParentNode.NamespaceURI)
         objElem = CType(objParentNode.AppendChild(nd), XmlElement)
      ElseIf (lstNodes Is Nothing OrElse lstNodes.Count <= intIndex) Then
         Dim nCount As Integer = 0
         If Not lstNodes Is Nothing Then
            nCount = lstNodes.Count
         End If
         For i As Integer = nCount To intIndex
            Dim nd As XmlElement = objParentNode.OwnerDocument.CreateElement(strElemName, objParentNode.NamespaceURI)
            objElem = CType(objParentNode.AppendChild(nd), XmlElement)
         Next
      Else
         objElem = CType(lstNodes(intIndex), XmlElement)
      End If
      Return objElem
   End Function
   ''' <summary>
   ''' "item#2" gives item and 2, and plain "item" gives 0. An unparsable or empty index such as
   ''' "item#" gives -1, which makes CheckChildElement append a new element.
   ''' </summary>
   Public Shared Sub ParseElemName(ByVal strInput As String, ByRef strName As String, ByRef intIndex As Integer)
      intIndex = 0
      strName = strInput
      Dim aryS As String() = strInput.Split(New Char() {XPathElemNameSeparator})
      If Not aryS Is Nothing AndAlso aryS.Length > 0 Then
         strName = aryS(0).Trim()
         If aryS.Length > 1 Then
            Try
               intIndex = Int32.Parse(aryS(1).Trim())
            Catch ex As Exception
               intIndex = -1
            End Try
         End If
      End If
   End Sub
   ''' <summary>
   ''' A node without an OwnerDocument makes the whole call do nothing, and a pair with a Nothing
   ''' Name is skipped. For example, "a/b#1" with value 5 sets the text of the second b under the
   ''' first a, creating elements as needed.
   ''' </summary>
   Public Shared Sub SetXmlChildElements(ByRef objNode As XmlNode, ByVal objElements As List(Of PairSO))
      If Not (objNode.OwnerDocument Is Nothing) Then
         For i As Integer = 0 To objElements.Count - 1
            Dim objPair As PairSO = objElements(i)
            If objPair.Name IsNot Nothing Then
               Dim arrElemNames As String() = objPair.Name.Split(New Char() {XPathSeparator})
               Dim objCurNode As XmlNode = objNode
               For j As Integer = 0 To arrElemNames.Length - 1
                  Dim strName As String = arrElemNames(j)
                  Dim strNSName As String = strName
                  Dim intIndex As Integer = 0
                  uXML.ParseElemName(strName, strNSName, intIndex)
                  objCurNode = uXML.CheckChildElement(objCurNode, strNSName, intIndex)
               Next
               Dim val As Object = objPair.Value
               If uObj.IsNull(val) Then
                  objCurNode.InnerText = Nothing
               Else
                  objCurNode.InnerText = val.ToString()
               End If
            End If
         Next
      End If
   End Sub

End Class

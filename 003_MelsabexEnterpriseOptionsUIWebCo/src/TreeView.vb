' Builds the HTML for a clickable tree whose entries are nested Node objects under a fixed root
' with Id "root". Callers add nodes by parent id through AddNode, then read InnerHTML for the
' whole tree or GetChunck for one subtree, and both recurse through the nodes to emit nested
' tables. Setting SelectedNode recolours one node with SelectedNodeBackColor and expands it and
' every ancestor. The class remembers the single recoloured node and its earlier colour so that
' the next selection can restore it. A node given a URL gets a placeholder child, so it shows an
' expander before its real children exist.
Imports System.Net
Imports System.Text

Public Class TreeView
    Private mstyleSheetPath As String
    Private mstyleSheetName As String
    Private mimagesPath As String
    Private mselectedNodeBackColor As String
    Private minnerHTML As String
    Private mselectedNodeID As String
    ''' <summary>
    ''' At most one node carries the selection colour at a time, and moriginalBackColor holds that
    ''' node's colour from before it was recoloured.
    ''' </summary>
    Private mrecolouredNode As Node
    Private moriginalBackColor As String
    ''' <summary>
    ''' The root never renders a row of its own and only holds the top-level nodes.
    ''' </summary>
    Private mnodeRoot As New Node(Me)

    Public Sub New()
        'Set root parent ID
        mnodeRoot.Id = "root"
        mnodeRoot.Parent = Nothing
        ' Expanding the root gives the table of top-level nodes display:block, so the first level
        ' is visible.
        mnodeRoot.Expanded = True
    End Sub

    Public Property StyleSheetPath() As String
        Get
            Return mstyleSheetPath
        End Get
        Set(ByVal value As String)
            mstyleSheetPath = value

        End Set
    End Property

    Public Property StyleSheetName() As String
        Get
            Return mstyleSheetName
        End Get
        Set(ByVal value As String)
            mstyleSheetName = value
        End Set
    End Property

    Public Property ImagesPath() As String
        Get
            Return mimagesPath
        End Get
        Set(ByVal value As String)
            mimagesPath = value
        End Set
    End Property

    Public Property SelectedNodeBackColor() As String
        Get
            Return mselectedNodeBackColor
        End Get
        Set(ByVal value As String)
            mselectedNodeBackColor = value
            ' Applies the new colour at once to the currently selected node, if that id is found.
            Dim Node As Node = mnodeRoot.FindDescendant(mselectedNodeID)
            If Node IsNot Nothing Then
                ' The original colour is saved only the first time this node is recoloured.
                ' Otherwise a second colour change would record the previous selection colour as
                ' the original, and SelectedNode could not restore the real one.
                If mrecolouredNode IsNot Node Then
                    moriginalBackColor = Node.BGColor
                    mrecolouredNode = Node
                End If
                Node.BGColor = mselectedNodeBackColor
            End If
        End Set
    End Property


    Public Property SelectedNode() As String
        Get
            Return mselectedNodeID
        End Get
        Set(ByVal value As String)
            ' Puts the old node's colour back before the selection moves, so only one node is ever
            ' shown as selected.
            If mrecolouredNode IsNot Nothing Then
                mrecolouredNode.BGColor = moriginalBackColor
                mrecolouredNode = Nothing
            End If
            mselectedNodeID = value
            'Find node: mselectedNodeID
            Dim Node As Node = mnodeRoot.FindDescendant(mselectedNodeID)
            If Node IsNot Nothing Then
                ' With no selection colour set, the node keeps its own colour and nothing is
                ' recorded for restoring.
                If mselectedNodeBackColor IsNot Nothing Then
                    moriginalBackColor = Node.BGColor
                    mrecolouredNode = Node
                    Node.BGColor = mselectedNodeBackColor
                End If
                'expand it's parents
                Node.Expanded = True
                ' Climbs by parent id, and each step is a full search from the root. The climb
                ' stops at a top-level node: its Parent is "root", and FindDescendant finds no
                ' descendant with that id. For example, selecting C under B under A expands C, B
                ' and A.
                Dim parentNode As Node = mnodeRoot.FindDescendant(Node.Parent)
                While Not parentNode Is Nothing
                    parentNode.Expanded = True
                    parentNode = mnodeRoot.FindDescendant(parentNode.Parent)
                End While
            End If
        End Set
    End Property

    Public ReadOnly Property InnerHTML() As String
        Get
            ' Rebuilt on every read. The stylesheet href is StyleSheetPath followed directly by
            ' StyleSheetName, with nothing added between them.
            minnerHTML = "<script language=""javascript"" src=""/treeview/tree/treeview.js""></script>" & _
               "<link rel=""stylesheet"" href=""" & _
               mstyleSheetPath & mstyleSheetName & """>"
            minnerHTML &= "<div id=""divTree"" name=""divTree"" >" & _
               "<div>" & _
               "<table width=100% class=""ssMainTreeTable"">" & _
               "<tr><td valign=""top"">"
            ' The root contributes only the table of its children.
            minnerHTML &= mnodeRoot.InnerHTML
            minnerHTML &= "</td></tr></table></div></div>" & _
                          "<!--End of TreeView -->"
            Return minnerHTML
        End Get
    End Property

    Public ReadOnly Property GetChunck(ByVal ID As String) As String
        Get
            Dim Node As Node
            ' "root" is resolved here because FindDescendant never matches the node it is called
            ' on. An unknown id yields an empty string.
            If ID <> "root" Then
                Node = mnodeRoot.FindDescendant(ID)
            Else
                Node = mnodeRoot
            End If
            If Not IsNothing(Node) Then
                Return Node.InnerHTML
            End If
            Return ""
        End Get
    End Property

    Public Sub AddNode(ByVal Id As String, ByVal Parent As String, ByVal Expanded As Boolean, _
                        ByVal Icon As String, ByVal Text As String, _
                        ByVal Ordinal As Integer, ByVal URL As String, _
                        Optional ByVal BackColor As String = "", Optional ByVal ForeColor As String = "")
        Dim Node As Node

        ' Parent must already be in the tree, and "root" selects the top level.
        If Parent <> "root" Then
            Node = mnodeRoot.FindDescendant(Parent)
        Else
            Node = mnodeRoot
        End If

        If Node IsNot Nothing Then
            ' The icon is stored as ImagesPath, then "/", then Icon. For example, "img" and
            ' "doc.gif" give "img/doc.gif". Node.AddNode relies on that "/" to place the
            ' placeholder's lens icon.
            Node.AddNode(Id, Expanded, ImagesPath & "/" & Icon, Text, Ordinal, URL, BackColor, ForeColor)
        Else
            ' Children cannot be added before their parent.
            Throw New NullReferenceException("Parent Node: " & Parent & " not found")
        End If

    End Sub

    ''' <summary>
    ''' One tree entry. Its children are kept in a SortedList keyed by Ordinal, so rendering and
    ''' searching follow ordinal order rather than insertion order. Two siblings with the same
    ''' Ordinal cannot coexist, because SortedList.Add throws ArgumentException on a duplicate key.
    ''' </summary>
    Private Class Node
        Private mtreeView As TreeView
        Private mparent As String
        Private mid As String
        Private micon As String
        Private mexpanded As Boolean
        Private mtext As String
        Private mbackgroundColor As String
        Private mForeColor As String
        Private mordinal As Integer
        Private mhasChildren As Boolean
        ''' <summary>
        ''' Shared by every Node of every TreeView. Each new node therefore takes the next number as
        ''' its mnodeIndex, and that number forms the generated table ID, for example "Table7".
        ''' </summary>
        Private Shared mnodeCount As Integer
        Private mURL As String
        Private mnodeIndex As Integer
        Private mslChildren As SortedList   'Each node holds all of it's children
        ''' <summary>
        ''' Kept in step with Expanded by that property's setter, but the Display setter can change
        ''' it independently.
        ''' </summary>
        Private mdisplayStyle As DisplayStyle
        Public Sub New(ByVal tv As TreeView)
            mtreeView = tv
            mslChildren = New SortedList
            mnodeCount += 1
            mnodeIndex = mnodeCount
        End Sub

        Public Enum DisplayStyle As Short
            None
            Block
        End Enum

        Protected Friend Property Display() As DisplayStyle
            Get
                Return mdisplayStyle
            End Get
            Set(ByVal value As DisplayStyle)
                mdisplayStyle = value
            End Set
        End Property
        Protected Friend Property Parent() As String
            Get
                Return mparent
            End Get
            Set(ByVal value As String)
                mparent = value
            End Set
        End Property

        Protected Friend Property Icon() As String
            Get
                Return micon
            End Get
            Set(ByVal value As String)
                micon = value
            End Set
        End Property

        Protected Friend Property BGColor() As String
            Get
                Return mbackgroundColor
            End Get
            Set(ByVal value As String)
                mbackgroundColor = value
            End Set
        End Property

        Protected Friend Property ForeColor() As String
            Get
                Return mForeColor
            End Get
            Set(ByVal value As String)
                mForeColor = value
            End Set
        End Property

        Protected Friend Property Text() As String
            Get
                Return mtext
            End Get
            Set(ByVal value As String)
                mtext = value
            End Set
        End Property

        Protected Friend Property Id() As String
            Get
                Return mid
            End Get
            Set(ByVal value As String)
                mid = value
            End Set
        End Property

        Protected Friend Property URL() As String
            Get
                Return mURL
            End Get
            Set(ByVal value As String)
                mURL = value
            End Set
        End Property

        Protected Friend Property Ordinal() As Integer
            Get
                Return mordinal
            End Get
            Set(ByVal value As Integer)
                mordinal = value
            End Set
        End Property

        Protected Friend Property Expanded() As Boolean
            Get
                Return mexpanded
            End Get
            Set(ByVal value As Boolean)
                mexpanded = value
                If mexpanded Then
                    mdisplayStyle = DisplayStyle.Block
                Else
                    mdisplayStyle = DisplayStyle.None
                End If
            End Set
        End Property

        ''' <summary>
        ''' Searches depth first in ordinal order, checking each child before that child's subtree.
        ''' It returns the first match, so duplicate ids resolve to the earliest one found, and it
        ''' returns Nothing when no node below matches.
        ''' </summary>
        Public Function FindDescendant(ByVal Id As String) As Node
            'Find the descent from root
            For Each de As DictionaryEntry In mslChildren
                Dim Node As Node = CType(de.Value, Node)
                If Node.Id <> Id Then
                    Dim n As Node = Node.FindDescendant(Id)
                    If n IsNot Nothing Then
                        Return n
                    End If
                Else
                    Return Node
                End If
            Next
            Return Nothing
        End Function

        Public Sub AddNode(ByVal Id As String, ByVal Expanded As Boolean, _
                ByVal Icon As String, ByVal Text As String, _
                ByVal Ordinal As Integer, ByVal URL As String, _
                Optional ByVal BackColor As String = "", Optional ByVal ForeColor As String = "")

            Dim n As New Node(mtreeView)
            n.Id = Id
            ' Parent stores the parent's id rather than a reference, and SelectedNode climbs the
            ' tree using that id.
            n.Parent = Me.Id
            n.Expanded = Expanded
            n.Icon = Icon
            n.Text = Text
            n.Ordinal = Ordinal
            n.URL = URL
            n.BGColor = BackColor
            n.ForeColor = ForeColor
            ' A node with a URL gets one child, "Loading", at ordinal 0. Its lens.gif icon comes
            ' from the same folder as the node's own icon, for example "img/doc.gif" gives
            ' "img/lens.gif". Icon must contain "/", or Substring receives length -1 and throws.
            ' The placeholder occupies ordinal 0, so adding another child with Ordinal 0 under the
            ' same node would throw.
            If n.URL <> "" Then
                Dim lensIconPath As String = Icon.Substring(0, Icon.LastIndexOf("/"))
                n.AddNode("Loading", False, lensIconPath & "/lens.gif", "Loading...", 0, "")
            End If
            ' Set only here and never cleared, so it turns true once a child is added.
            mhasChildren = True
            mslChildren.Add(n.Ordinal, n)
        End Sub

        Protected Friend ReadOnly Property InnerHTML() As String
            Get
                Dim ss As New StringBuilder(2024)
                Dim styleAttribute As String
                ' Applies to this node's children table, so a collapsed node hides its whole
                ' subtree.
                If mdisplayStyle = DisplayStyle.Block Then
                    styleAttribute = "style=""display:block;"""
                Else
                    styleAttribute = "style=""display:none;"""
                End If
                If mid <> "root" Then
                    ss.Append("<tr><td class=""ssic"">")
                    ' Only nodes with children get an expander, which shows minus when expanded
                    ' and plus when collapsed. The URL passes through ScriptArg because it sits
                    ' inside a single-quoted script argument within a double-quoted attribute.
                    If mhasChildren Then
                        If mexpanded Then
                            ss.Append("<img class=""ssic"" onclick=""ssiclk(this, '" & ScriptArg(mURL) & "')"" src=""" & mtreeView.StyleSheetPath & "/minus.gif"">")
                        Else
                            ss.Append("<img class=""ssic"" onclick=""ssiclk(this, '" & ScriptArg(mURL) & "')"" src=""" & mtreeView.StyleSheetPath & "/plus.gif"">")
                        End If
                    End If
                    ' A non-empty background produces a bordered header with BGCOLOR, and
                    ' otherwise only the text colour is set. The icon cell is left blank when the
                    ' icon path ends in "tree/". For example, ImagesPath "/treeview/tree" with an
                    ' empty Icon gives "/treeview/tree/".
                    If mbackgroundColor <> "" Then
                        ss.Append("</td><td><table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""ssHeader"" ID=""Table" & mnodeIndex & """ " & _
                                    "BGCOLOR=""" & WebUtility.HtmlEncode(mbackgroundColor) & """ style=""border:1px solid #666666; margin:0px;color:" & WebUtility.HtmlEncode(mForeColor) & ";"">" & _
                                    "<tr>" & _
                                    IIf(Not Icon.EndsWith("tree/"), "<td class=""ssic""><img class=""ssic"" src=""" & WebUtility.HtmlEncode(Icon) & """></td>", "<td></td>") & _
                                    "<td id=""" & WebUtility.HtmlEncode(Id) & """ onclick=""nodeclick(this)"" class=""sstd"">" & WebUtility.HtmlEncode(Text) & "</td>" & _
                                    "</tr></table>")
                    Else
                        ss.Append("</td><td><table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""ssHeader"" ID=""Table" & mnodeIndex & """" & _
                                    "Style=""color:" & WebUtility.HtmlEncode(mForeColor) & """>" & _
                                    "<tr>" & _
                                    IIf(Not Icon.EndsWith("tree/"), "<td class=""ssic""><img class=""ssic"" src=""" & WebUtility.HtmlEncode(Icon) & """></td>", "<td></td>") & _
                                    "<td id=""" & WebUtility.HtmlEncode(mid) & """ onclick=""nodeclick(this)"" class=""sstd"">" & WebUtility.HtmlEncode(Text) & "</td>" & _
                                    "</tr></table>")
                    End If
                End If
                ' Each child's markup, including its own subtree, is appended recursively in
                ' ordinal order.
                If mhasChildren Then
                    ss.Append("<table class=""ssChildren"" cellspacing=""0"" cellpadding=""0"" border=""0"" " & styleAttribute & ">")
                    For Each de As DictionaryEntry In mslChildren
                        Dim Node As Node = CType(de.Value, Node)
                        ss.Append(Node.InnerHTML)
                    Next
                    ss.Append("</table>")
                End If
                ss.Append("</td></tr>")
                Return ss.ToString
            End Get
        End Property

        Private Shared Function ScriptArg(ByVal value As String) As String
            Dim sb As New StringBuilder()
            If value IsNot Nothing Then
                For Each c As Char In value
                    If c = "\"c OrElse c = "'"c OrElse c = """"c OrElse c = "<"c OrElse c = ">"c OrElse c = "&"c OrElse AscW(c) < 32 Then
                        sb.Append("\u").Append(AscW(c).ToString("x4"))
                    Else
                        sb.Append(c)
                    End If
                Next
            End If
            Return sb.ToString()
        End Function
    End Class

End Class

' Builds menu-style HTML from a tree of nodes under a fixed root with Id "root", using nested div
' elements instead of tables. Nodes are added by parent id through AddNode, and InnerHTML or
' GetChunck then render the whole tree or one subtree recursively. A parent renders as a labelled
' div followed by a container of its children, and a leaf renders as a link built from its Link,
' Target, ToolTip and colours. SelectedNode recolours one node and expands its ancestors, and the
' class keeps that node and its earlier colour so the next selection can restore it. Node is
' public, and the root is reachable through RootNode.
Imports System.Net
Imports System.Text

Public Class TreeViewV2
    Private mstyleSheetPath As String
    Private mstyleSheetName As String
    Private mimagesPath As String
    Private mselectedNodeBackColor As String
    Private minnerHTML As String
    Private mselectedNodeID As String
    ''' <summary>
    ''' Holds at most one recoloured node, together with its colour from before recolouring.
    ''' </summary>
    Private mrecolouredNode As Node
    Private moriginalBackColor As String
    Private mnodeRoot As New Node(Me)

    Public Sub New()
        'Set root parent ID
        mnodeRoot.Id = "root"
        mnodeRoot.Parent = Nothing
        ' The root is never drawn itself. Expanding it only sets its display state to Block.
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
        Set(value As String)
            mimagesPath = value
        End Set
    End Property


    ''' <summary>
    ''' The setter stores nothing, so assignments are ignored and this always returns the root
    ''' created with the instance.
    ''' </summary>
    Public Property RootNode() As Node
        Get
            Return mnodeRoot
        End Get
        Set(value As Node)

        End Set
    End Property

    Public Property SelectedNodeBackColor() As String
        Get
            Return mselectedNodeBackColor
        End Get
        Set(ByVal value As String)
            mselectedNodeBackColor = value
            ' Recolours the current selection straight away, if its id is found.
            Dim Node As Node = mnodeRoot.FindDescendant(mselectedNodeID)
            If Node IsNot Nothing Then
                ' The original colour is recorded only when this node is not already the
                ' recoloured one, so repeated colour changes do not overwrite it with an earlier
                ' selection colour.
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
            ' Restores the previous node's colour first, so only the newly selected node shows the
            ' selection colour.
            If mrecolouredNode IsNot Nothing Then
                mrecolouredNode.BGColor = moriginalBackColor
                mrecolouredNode = Nothing
            End If
            mselectedNodeID = value
            'Find node: mselectedNodeID
            Dim Node As Node = mnodeRoot.FindDescendant(mselectedNodeID)
            If Node IsNot Nothing Then
                ' Without a selection colour, the node is only expanded, not recoloured.
                If mselectedNodeBackColor IsNot Nothing Then
                    moriginalBackColor = Node.BGColor
                    mrecolouredNode = Node
                    Node.BGColor = mselectedNodeBackColor
                End If
                'expand it's parents
                Node.Expanded = True
                ' Each ancestor is found by id with a full search from the root. A top-level
                ' node's Parent is "root", which no descendant matches, so the climb ends there.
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
            ' Rebuilt on every read. Both scripts load from fixed paths, and the stylesheet href
            ' is StyleSheetPath immediately followed by StyleSheetName.
            minnerHTML = "<script language=""javascript"" src=""/treeview/tree/jquery.min.js""></script>"
            minnerHTML &= "<script language=""javascript"" src=""/treeview/tree/treeviewV2.js""></script>"
            minnerHTML &= "<link rel=""stylesheet"" href=""" & mstyleSheetPath & mstyleSheetName & """>"
            minnerHTML &= "<div class=""Menu"" id=""Menu"" name=""divTree""><div class=""MenuTop""></div>"
            ' The root adds only its children, with no wrapper of its own.
            minnerHTML &= mnodeRoot.InnerHTML
            minnerHTML &= "<div class=""MenuBottom""></div><br class=""clear""></div>" & _
                          "<!--End of TreeView -->"
            Return minnerHTML
        End Get
    End Property

    Public ReadOnly Property GetChunck(ByVal ID As String) As String
        Get
            Dim Node As Node
            ' Unknown ids give an empty string, and "root" is mapped directly to the root node.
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
                        ByVal Icon As String, ByVal ToolTip As String, ByVal Text As String, _
                        ByVal Target As String, ByVal Link As String, _
                        ByVal Ordinal As Integer, ByVal URL As String, _
                        Optional ByVal BackColor As String = "", Optional ByVal ForeColor As String = "")
        Dim Node As Node

        ' The parent id must already exist, or NullReferenceException is thrown.
        If Parent <> "root" Then
            Node = mnodeRoot.FindDescendant(Parent)
        Else
            Node = mnodeRoot
        End If

        If Node IsNot Nothing Then
            ' The stored icon is ImagesPath, then "/", then Icon. An empty Icon therefore leaves a
            ' path ending in "/", which IconHTML treats as no icon.
            Node.AddNode(Id, Expanded, ImagesPath & "/" & Icon, ToolTip, Text, Target, Link, Ordinal, URL, BackColor, ForeColor)
        Else
            Throw New NullReferenceException("Parent Node: " & Parent & " not found")
        End If

    End Sub


    ''' <summary>
    ''' A single menu entry. Its children sit in a SortedList keyed by Ordinal, which fixes the
    ''' render and search order and rejects a second sibling with the same Ordinal.
    ''' </summary>
    Public Class Node
        Private mtreeView As TreeViewV2
        Private mparent As String
        Private mid As String
        Private micon As String
        Private mexpanded As Boolean
        Private mtext As String
        Private mtoolTip As String
        Private mtarget As String
        Private mlink As String
        Private mbackgroundColor As String
        Private mForeColor As String
        Private mordinal As Integer
        Private mhasChildren As Boolean
        ''' <summary>
        ''' Shared across all nodes of all trees, so every new node gets the next index. The hover
        ''' handlers and element IDs use that index.
        ''' </summary>
        Private Shared mnodeCount As Integer
        Private mURL As String
        Private mnodeIndex As Integer
        Private mslChildren As SortedList   'Each node holds all of it's children
        Private mdisplayStyle As DisplayStyle
        Public Sub New(ByVal tv As TreeViewV2)
            mtreeView = tv
            mslChildren = New SortedList
            mnodeCount += 1
            mnodeIndex = mnodeCount
        End Sub

        Public Enum DisplayStyle As Short
            None
            Block
        End Enum

        Public Property Display() As DisplayStyle
            Get
                Return mdisplayStyle
            End Get
            Set(ByVal value As DisplayStyle)
                mdisplayStyle = value
            End Set
        End Property
        Public Property Parent() As String
            Get
                Return mparent
            End Get
            Set(ByVal value As String)
                mparent = value
            End Set
        End Property

        Public Property Icon() As String
            Get
                Return micon
            End Get
            Set(ByVal value As String)
                micon = value
            End Set
        End Property

        Public Property ToolTip As String
            Get
                Return mtoolTip
            End Get
            Set(value As String)
                mtoolTip = value
            End Set
        End Property

        Public Property Target As String
            Get
                Return mtarget
            End Get
            Set(value As String)
                mtarget = value
            End Set
        End Property

        Public Property Link As String
            Get
                Return mlink
            End Get
            Set(value As String)
                mlink = value
            End Set
        End Property

        Public Property BGColor() As String
            Get
                Return mbackgroundColor
            End Get
            Set(ByVal value As String)
                mbackgroundColor = value
            End Set
        End Property

        Public Property ForeColor() As String
            Get
                Return mForeColor
            End Get
            Set(ByVal value As String)
                mForeColor = value
            End Set
        End Property

        Public Property Text() As String
            Get
                Return mtext
            End Get
            Set(ByVal value As String)
                mtext = value
            End Set
        End Property

        Public Property Id() As String
            Get
                Return mid
            End Get
            Set(ByVal value As String)
                mid = value
            End Set
        End Property

        Public Property URL() As String
            Get
                Return mURL
            End Get
            Set(ByVal value As String)
                mURL = value
            End Set
        End Property

        Public Property Ordinal() As Integer
            Get
                Return mordinal
            End Get
            Set(ByVal value As Integer)
                mordinal = value
            End Set
        End Property

        ''' <summary>
        ''' The setter discards its value, so this is true only after AddNode has added a child.
        ''' </summary>
        Public Property HasChildren As Boolean
            Get
                Return mhasChildren
            End Get
            Set(value As Boolean)

            End Set
        End Property

        ''' <summary>
        ''' Returns the node's own list, and the setter discards its value. Entries put straight
        ''' into this list do not set HasChildren, so the node still renders as a leaf.
        ''' </summary>
        Public Property Children As SortedList
            Get
                Return mslChildren
            End Get
            Set(value As SortedList)

            End Set
        End Property

        Public Property Expanded() As Boolean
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
        ''' Depth first in ordinal order, returning the first node whose Id matches, or Nothing. The
        ''' node it is called on is never compared.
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
                ByVal Icon As String, ByVal ToolTip As String, ByVal Text As String, _
                ByVal Target As String, ByVal Link As String, _
                ByVal Ordinal As Integer, ByVal URL As String, _
                Optional ByVal BackColor As String = "", Optional ByVal ForeColor As String = "")

            Dim n As New Node(mtreeView)
            n.Id = Id
            ' The parent is recorded by id, which is what SelectedNode uses to walk upward.
            n.Parent = Me.Id
            n.Expanded = Expanded
            n.Icon = Icon
            n.Target = Target
            n.ToolTip = ToolTip
            n.Link = Link
            n.Text = Text
            n.Ordinal = Ordinal
            n.URL = URL
            n.BGColor = BackColor
            n.ForeColor = ForeColor
            ' A node with a URL gets a "Loading" child at ordinal 0, with empty tooltip, target
            ' and link, so it renders as a parent. Its icon is lens.gif in the folder of the
            ' node's own icon, for example "img/a.gif" gives "img/lens.gif". Icon must contain
            ' "/", or Substring throws.
            If n.URL <> "" Then
                Dim lensIconPath As String = Icon.Substring(0, Icon.LastIndexOf("/"))
                n.AddNode("Loading", False, lensIconPath & "/lens.gif", "", "Loading...", "", "", 0, "")
            End If
            ' Never reset, so once a node gains a child it always renders as a parent.
            mhasChildren = True
            mslChildren.Add(n.Ordinal, n)
        End Sub

        Protected Friend ReadOnly Property InnerHTML() As String
            Get
                Dim ss As New StringBuilder(2024)
                If mid <> "root" Then
                    ' A parent becomes a labelled div whose hover handlers receive mnodeIndex. A
                    ' leaf becomes a link whose href is the encoded Link. Target is placed inside
                    ' the opening a tag unencoded, as literal attribute text.
                    If mhasChildren Then
                        ss.Append("<div class=""MenuParent"" ID=""MenuParent" & mnodeIndex & """" & NodeAttributes() & " onmouseover=""ParentMouseOver('" & mnodeIndex & "')"" onmouseout=""ParentMouseOut('" & mnodeIndex & "')"" ><label>" & IconHTML() & WebUtility.HtmlEncode(Text) & "</label></div>")
                    Else
                        ss.Append("<div class=""MenuChild"" ID=""MenuChild" & mnodeIndex & """" & NodeAttributes() & " onmouseover=""ChildMouseOver('" & mnodeIndex & "')"" onmouseout=""ChildMouseOut('" & mnodeIndex & "')""><a " & Target & " href=""" & WebUtility.HtmlEncode(Link) & """ ID=""Child" & mnodeIndex & """>" & IconHTML() & WebUtility.HtmlEncode(Text) & "</a></div>")
                    End If
                End If

                If mhasChildren Then
                    If mid <> "root" Then
                        ' The children container gets display:block only while the node is
                        ' expanded, and otherwise it carries no inline style.
                        ss.Append("<div ID=""MenuParExp" & mnodeIndex & """ class=""MenuParExp""" & If(mdisplayStyle = DisplayStyle.Block, " style=""display:block""", "") & "><div class=""MenuParExpTop""></div><div class=""MenuChildren"">")
                    End If
                    ' Children render recursively in ordinal order. At the root they are emitted
                    ' without the surrounding container.
                    For Each de As DictionaryEntry In mslChildren
                        Dim Node As Node = CType(de.Value, Node)
                        ss.Append(Node.InnerHTML)
                    Next
                    If mid <> "root" Then
                        ss.Append("</div><div class=""MenuParExpBottom""></div></div>")
                    End If
                End If
                Return ss.ToString
            End Get
        End Property

        ''' <summary>
        ''' Builds the optional style and title attributes, leaving out empty values. For example,
        ''' background "#fff" with no fore colour and no tooltip gives
        ''' style="background-color:#fff;". Everything except a tooltip gives an empty string.
        ''' </summary>
        Private Function NodeAttributes() As String
            Dim styleValue As String = ""
            If Not String.IsNullOrEmpty(mbackgroundColor) Then styleValue &= "background-color:" & mbackgroundColor & ";"
            If Not String.IsNullOrEmpty(mForeColor) Then styleValue &= "color:" & mForeColor & ";"
            Dim attributes As String = ""
            If styleValue <> "" Then attributes &= " style=""" & WebUtility.HtmlEncode(styleValue) & """"
            If Not String.IsNullOrEmpty(mtoolTip) Then attributes &= " title=""" & WebUtility.HtmlEncode(mtoolTip) & """"
            Return attributes
        End Function

        Private Function IconHTML() As String
            ' Returns no image when the icon is empty or ends in "/", as happens when AddNode is
            ' given an empty Icon. The alt text is empty, and a trailing space separates the image
            ' from the text.
            If String.IsNullOrEmpty(micon) OrElse micon.EndsWith("/") Then Return ""
            Return "<img src=""" & WebUtility.HtmlEncode(micon) & """ alt="""" /> "
        End Function
    End Class

End Class

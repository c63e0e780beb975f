Imports Melsabex.EnterpriseOptions.UI.Web.Controls
Imports Xunit

''' <summary>
''' Builds small trees and checks the HTML each control renders, through InnerHTML for the whole
''' tree and GetChunck for one node's subtree.
''' </summary>
Public Class P003_TreeViewTests

    <Fact>
    Public Sub NodesRenderUnderTheirParentsInOrdinalOrder()
        Dim objTree As New TreeView()
        objTree.ImagesPath = "/img"
        ' Alpha has ordinal 2 and Beta has ordinal 1 under the same parent. Beta is added later
        ' yet must be rendered first.
        objTree.AddNode("a", "root", True, "folder.gif", "Alpha", 2, "a.aspx")
        objTree.AddNode("b", "root", True, "folder.gif", "Beta", 1, "b.aspx")
        objTree.AddNode("a1", "a", False, "doc.gif", "Alpha One", 1, "a1.aspx")

        Dim strHtml As String = objTree.InnerHTML
        Assert.Contains("divTree", strHtml)
        Assert.True(strHtml.IndexOf("Beta") < strHtml.IndexOf("Alpha"))
        ' a's chunk holds its child a1's icon under ImagesPath, so a chunk includes the node's
        ' children. An unknown ID gives an empty string.
        Assert.Contains("/img/doc.gif", objTree.GetChunck("a"))
        Assert.Equal("", objTree.GetChunck("none"))
    End Sub

    <Fact>
    Public Sub UnknownParentAndDuplicateOrdinalAreRefused()
        Dim objTree As New TreeViewV2()
        ' TreeViewV2's AddNode takes more arguments than TreeView's. After this call, ordinal 1
        ' under root is taken.
        objTree.AddNode("a", "root", True, "i.gif", "", "A", "", "", 1, "a.aspx")
        ' A parent ID that was never added throws NullReferenceException.
        Assert.Throws(Of NullReferenceException)(Sub() objTree.AddNode("x", "nobody", True, "i.gif", "", "X", "", "", 1, ""))
        ' A second node with ordinal 1 under the same parent throws an ArgumentException.
        Assert.ThrowsAny(Of ArgumentException)(Sub() objTree.AddNode("b", "root", True, "i.gif", "", "B", "", "", 1, ""))
    End Sub

    <Fact>
    Public Sub SelectingAnotherNodeGivesTheEarlierNodeItsColourBack()
        Dim objTree As New TreeView()
        objTree.SelectedNodeBackColor = "palegoldenrod"
        ' Node a has its own back colour, white. Selecting b must write that colour back into a's
        ' HTML.
        objTree.AddNode("a", "root", False, "i.gif", "A", 1, "", "white")
        objTree.AddNode("b", "root", False, "i.gif", "B", 2, "")
        objTree.SelectedNode = "a"
        objTree.SelectedNode = "b"
        Assert.Contains("BGCOLOR=""white""", objTree.GetChunck("a"))
        Assert.Contains("palegoldenrod", objTree.GetChunck("b"))

        ' In TreeViewV2 the earlier node only has to lose the selected colour; no back colour of
        ' its own is checked.
        Dim objMenu As New TreeViewV2()
        objMenu.SelectedNodeBackColor = "palegoldenrod"
        objMenu.AddNode("a", "root", False, "i.gif", "", "A", "", "a.aspx", 1, "")
        objMenu.AddNode("b", "root", False, "i.gif", "", "B", "", "b.aspx", 2, "")
        objMenu.SelectedNode = "a"
        objMenu.SelectedNode = "b"
        Assert.DoesNotContain("palegoldenrod", objMenu.GetChunck("a"))
        Assert.Contains("palegoldenrod", objMenu.GetChunck("b"))
    End Sub

    <Fact>
    Public Sub MenuWritesTheSelectedColourIconToolTipAndOpenParents()
        Dim objMenu As New TreeViewV2()
        objMenu.ImagesPath = "/img"
        objMenu.AddNode("p", "root", False, "folder.gif", "", "Parent", "", "", 1, "")
        ' Child c carries a tooltip, an icon and a fore colour of navy, all checked in its
        ' rendered HTML below.
        objMenu.AddNode("c", "p", False, "doc.gif", "Open the page", "Child", "", "c.aspx", 1, "", "", "navy")
        objMenu.SelectedNodeBackColor = "palegoldenrod"
        objMenu.SelectedNode = "c"

        Dim strHtml As String = objMenu.GetChunck("p")
        ' Selecting c opens its parent: p's child block is rendered with display:block.
        Assert.Contains("style=""display:block""", strHtml)
        Dim strChild As String = objMenu.GetChunck("c")
        ' The selected back colour and the node's fore colour appear together, in this order, in
        ' the child's inline style.
        Assert.Contains("background-color:palegoldenrod;color:navy;", strChild)
        Assert.Contains("title=""Open the page""", strChild)
        Assert.Contains("src=""/img/doc.gif""", strChild)
    End Sub

End Class

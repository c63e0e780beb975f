Imports Melsabex.EnterpriseOptions.UI.Web.Controls
Imports Xunit

Public Class P003_TreeViewTests

    <Fact>
    Public Sub NodesRenderUnderTheirParentsInOrdinalOrder()
        Dim objTree As New TreeView()
        objTree.ImagesPath = "/img"
        objTree.AddNode("a", "root", True, "folder.gif", "Alpha", 2, "a.aspx")
        objTree.AddNode("b", "root", True, "folder.gif", "Beta", 1, "b.aspx")
        objTree.AddNode("a1", "a", False, "doc.gif", "Alpha One", 1, "a1.aspx")

        Dim strHtml As String = objTree.InnerHTML
        Assert.Contains("divTree", strHtml)
        Assert.True(strHtml.IndexOf("Beta") < strHtml.IndexOf("Alpha"))
        Assert.Contains("/img/doc.gif", objTree.GetChunck("a"))
        Assert.Equal("", objTree.GetChunck("none"))
    End Sub

    <Fact>
    Public Sub UnknownParentAndDuplicateOrdinalAreRefused()
        Dim objTree As New TreeViewV2()
        objTree.AddNode("a", "root", True, "i.gif", "", "A", "", "", 1, "a.aspx")
        Assert.Throws(Of NullReferenceException)(Sub() objTree.AddNode("x", "nobody", True, "i.gif", "", "X", "", "", 1, ""))
        Assert.ThrowsAny(Of ArgumentException)(Sub() objTree.AddNode("b", "root", True, "i.gif", "", "B", "", "", 1, ""))
    End Sub

End Class

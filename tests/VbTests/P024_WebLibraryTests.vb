Imports System.Data
Imports System.IO
Imports Melsabex.UI.Web.Library
Imports Xunit

Public Class P024_WebLibraryTests

    ''' <summary>
    ''' An empty subclass lets the test create the service directly.
    ''' </summary>
    Private Class CasperService : Inherits CasperWebService
    End Class

    Private Class RpcPage : Inherits System.Web.UI.Page
        ''' <summary>
        ''' A public method declared by the page itself, which RPC should be allowed to call.
        ''' </summary>
        Public Function Twice(ByVal n As Integer) As Integer
            Return n * 2
        End Function
    End Class

    ' Under Mono, System.Web's runtime, which these request objects start, replaces the domain's
    ' configuration, so the calls run in a domain of their own.
    Public Class RpcRunner : Inherits MarshalByRefObject
        ''' <summary>
        ''' The query asks for an RPC call of strMethod with one argument, '21'. The response is
        ''' written into the StringWriter and returned as text, so only a string crosses the domain
        ''' boundary.
        ''' </summary>
        Public Function Reply(ByVal strMethod As String) As String
            Dim sw As New StringWriter
            Call New RpcHttp().Dispatch(New RpcPage, New System.Web.HttpRequest("", "http://localhost/p.aspx", "RPC=Y&O=&A=&C=1&P0='21'&M=" & strMethod), New System.Web.HttpResponse(sw))
            Return sw.ToString
        End Function
    End Class

    ' These pages register each dialog script under the escaped prompt (MsgBox) or under the
    ' script itself (Alert), so the key shows what reached the script's string.
    Private Class ServerForm : Inherits System.Web.UI.HtmlControls.HtmlForm
        ''' <summary>
        ''' Adding the form and raising its Init gives the page a server form outside a real
        ''' request, so the dialog calls run on a page that has one.
        ''' </summary>
        Public Sub Register(ByVal pag As System.Web.UI.Page)
            pag.Controls.Add(Me)
            OnInit(EventArgs.Empty)
        End Sub
    End Class

    Private Class FVSCMSPage : Inherits FVSCMSUIPage
        ''' <summary>
        ''' Returns whether MsgBox registered a startup script under strKey.
        ''' </summary>
        Public Function Shown(ByVal strPrompt As String, ByVal strKey As String) As Boolean
            Call New ServerForm().Register(Me)
            MsgBox(strPrompt, MsgBoxStyle.OkOnly, "")
            Return ClientScript.IsStartupScriptRegistered(Me.GetType, strKey)
        End Function
    End Class

    Private Class LIMSPage : Inherits LIMSUIPublicPage
        Public Function Shown(ByVal strPrompt As String, ByVal strKey As String) As Boolean
            Call New ServerForm().Register(Me)
            ' This call passes the title "T" and a fourth argument of False, a form the LIMS
            ' page's MsgBox accepts.
            MsgBox(strPrompt, MsgBoxStyle.OkOnly, "T", False)
            Return ClientScript.IsStartupScriptRegistered(Me.GetType, strKey)
        End Function
        Public Function Alerted(ByVal strText As String, ByVal strScript As String) As Boolean
            Alert(strText)
            Return ClientScript.IsStartupScriptRegistered(Me.GetType, strScript)
        End Function
    End Class

    ' Like RpcRunner, it runs the pages in a domain of their own.
    Public Class DialogRunner : Inherits MarshalByRefObject
        ''' <summary>
        ''' Each method builds its page inside the runner's domain and returns only a Boolean.
        ''' </summary>
        Public Function FVSCMSMsgBox(ByVal strPrompt As String, ByVal strKey As String) As Boolean
            Return New FVSCMSPage().Shown(strPrompt, strKey)
        End Function
        Public Function LIMSMsgBox(ByVal strPrompt As String, ByVal strKey As String) As Boolean
            Return New LIMSPage().Shown(strPrompt, strKey)
        End Function
        Public Function LIMSAlert(ByVal strText As String, ByVal strScript As String) As Boolean
            Return New LIMSPage().Alerted(strText, strScript)
        End Function
    End Class

    <Fact>
    Public Sub URLBuilderBuildsTheVINDetailAndLoadLinks()
        ' A PageURL without a query is passed through as it is, and View becomes mode 0.
        Assert.Equal("http://fvs.test/VINDetail/VINDetail.aspx?VIN=V1&Mode=0&PageURL=/back.aspx", URLBuilder.VINDetailGetURL("V1", PageMode.View, "/back.aspx"))
        ' A PageURL with a query is URL-encoded, so its ?, = and & cannot be read as part of the
        ' outer query.
        Assert.Equal("http://fvs.test/VINDetail/VINDetail.aspx?VIN=V1&Mode=0&PageURL=/report.aspx%3FInspectionID%3D42%26VehicleID%3D7", URLBuilder.VINDetailGetURL("V1", PageMode.View, "/report.aspx?InspectionID=42&VehicleID=7"))
        ' Load ID 12 and page mode 2 fill the query.
        Assert.Equal("/RALDERIA/LoadArriveDepart.aspx?LoadID=12&PageMode=2", URLBuilder.LoadMaintenanceGetLoadArriveDepartURL(12, 2))
    End Sub

    <Fact>
    Public Sub ForwardScannerDataNumbersDuplicateFileNames()
        ' The folder sits under the current directory and is emptied first, so files from earlier
        ' runs do not shift the numbering.
        Dim strDir As String = Path.GetFullPath("P024_CasperData")
        If Directory.Exists(strDir) Then Directory.Delete(strDir, True)
        Directory.CreateDirectory(strDir)
        ' An existing scan.txt shows that forwarded data does not overwrite it.
        File.WriteAllText(Path.Combine(strDir, "scan.txt"), "old")
        Dim dst As New DataSet
        Dim dtb As DataTable = dst.Tables.Add("Files")
        dtb.Columns.Add("fdFileName")
        dtb.Columns.Add("fdContent")
        dtb.Rows.Add("scan.txt", "one")
        dtb.Rows.Add("scan.txt", "two")
        ' The service answers with the string "True".
        Assert.Equal("True", New CasperService().ForwardScannerData(dst))
        Assert.Equal("old", File.ReadAllText(Path.Combine(strDir, "scan.txt")))
        ' Names that are already taken get (1), (2) and so on before the extension, in row order.
        Assert.Equal("one", File.ReadAllText(Path.Combine(strDir, "scan(1).txt")))
        Assert.Equal("two", File.ReadAllText(Path.Combine(strDir, "scan(2).txt")))
    End Sub

    <Fact>
    Public Sub RpcRunsThePagesOwnMethodButNoFrameworkMethod()
        ' The new domain copies this one's setup so that the test assembly loads there.
        Dim domRpc As AppDomain = AppDomain.CreateDomain("P024Rpc", Nothing, AppDomain.CurrentDomain.SetupInformation)
        Try
            ' The runner is created in that domain and used here through a proxy.
            Dim objRunner As RpcRunner = domRpc.CreateInstanceAndUnwrap(GetType(RpcRunner).Assembly.FullName, GetType(RpcRunner).FullName)
            ' Twice(21) puts 42 in the reply's data.
            Assert.Contains("data = '42'", objRunner.Reply("Twice"))
            ' ToString is inherited from Object rather than declared by the page, and it is
            ' refused: the reply carries an error call and no data.
            Dim strReply As String = objRunner.Reply("ToString")
            Assert.Contains("RpcHttpError('1'", strReply)
            Assert.DoesNotContain("data = ", strReply)
        Finally
            ' Unloading drops the domain together with the System.Web runtime started in it.
            AppDomain.Unload(domRpc)
        End Try
    End Sub

    <Fact>
    Public Sub PrincipalGrantsNoRole()
        ' A fresh identity belongs to no role.
        Assert.False(New MelsabexPrincipal(New MelsabexIdentity).IsInRole("Administrators"))
    End Sub

    <Fact>
    Public Sub GridWithDeclaredAndGeneratedColumnsBindsItsHeader()
        Dim grd As New RALDERIAGrid
        Dim colDeclared As New System.Web.UI.WebControls.BoundColumn
        colDeclared.DataField = "VIN"
        colDeclared.SortExpression = "VIN"
        grd.Columns.Add(colDeclared)
        Dim dtb As New DataTable
        dtb.Columns.Add("VIN")
        dtb.Columns.Add("Model")
        dtb.Rows.Add("V1", "M1")
        grd.DataSource = dtb
        grd.DataBind()
        ' One declared column plus two generated ones (VIN and Model) makes three cells, so the
        ' declared column does not stop generation.
        Assert.Equal(3, grd.Items(0).Cells.Count)
    End Sub

    <Fact>
    Public Sub GridViewSetToCustomStylesTakesTheCustomLook()
        Dim grd As New RALDERIAGridView
        ' Setting this replaces the stylesheet class with fixed colors.
        grd.AllowCustomStyles = True
        Assert.Equal("", grd.HeaderStyle.CssClass)
        Assert.Equal(System.Drawing.Color.Navy, grd.HeaderStyle.BackColor)
        Assert.Equal(System.Drawing.Color.Silver, grd.BackColor)
    End Sub

    <Fact>
    Public Sub WebServiceHelpersVersionAndExceptionTable()
        Dim objService As New RALDERIAWebService
        ' Without an initializer type, the version is "unknown".
        Assert.Equal("unknown", objService.Version())
        objService.InitializerAssemblyType = GetType(URLBuilder)
        ' With an initializer type, the version is that type's assembly version.
        Assert.Equal(GetType(URLBuilder).Assembly.GetName.Version.ToString, objService.Version())
        Dim dst As DataSet = objService.GetDataSetWithMessage("done")
        ' A message alone or an exception alone each adds a row to the Exception table, and an
        ' exception's text goes into ExceptionMessage.
        objService.AppendExceptionToDataSet("first", Nothing, dst)
        objService.AppendExceptionToDataSet(Nothing, New InvalidOperationException("second"), dst)
        Assert.Equal("done", dst.Tables("WebServiceMessage").Rows(0)("Message"))
        Assert.Equal(2, dst.Tables("Exception").Rows.Count)
        Assert.Equal("second", dst.Tables("Exception").Rows(1)("ExceptionMessage"))
        Assert.Throws(Of NullReferenceException)(Sub() objService.AppendExceptionToDataSet("", Nothing, dst))
    End Sub

    <Fact>
    Public Sub DialogScriptsKeepLineBreaksInsideTheirStrings()
        Dim domDialog As AppDomain = AppDomain.CreateDomain("P024Dialog", Nothing, AppDomain.CurrentDomain.SetupInformation)
        Try
            Dim objRunner As DialogRunner = domDialog.CreateInstanceAndUnwrap(GetType(DialogRunner).Assembly.FullName, GetType(DialogRunner).FullName)
            ' The FVSCMS MsgBox turns CR and LF each into \n in the key.
            Assert.True(objRunner.FVSCMSMsgBox("one" & vbCr & "two" & vbLf & "three", "one\ntwo\nthree"))
            ' The LIMS MsgBox turns a line break into a closing quote, a concatenation with vbCrLf
            ' and a new opening quote.
            Assert.True(objRunner.LIMSMsgBox("one" & vbLf & "two", "one"" & vbCrLf &""two"))
            ' Alert percent-escapes its text, LF as %0A and the apostrophe as %27, so neither can
            ' end the single-quoted string early.
            Assert.True(objRunner.LIMSAlert("one" & vbLf & "it's", "alert(unescape('one%0Ait%27s'));"))
        Finally
            AppDomain.Unload(domDialog)
        End Try
    End Sub

End Class

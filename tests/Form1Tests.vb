' Each test drives Form1 as the program shows it, against a page that the test serves on 127.0.0.1.
' Message boxes are closed by a timer, which keeps what each one said.
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly form As New WindowsApplication1.Form1()
    Private ReadOnly boxes As New List(Of String)
    Private WithEvents closer As New Timer With {.Interval = 100}
    Private ReadOnly server As New HttpListener()
    Private ReadOnly port As Integer = FreePort()
    Private page As String = ""

    Public Sub New()
        server.Prefixes.Add("http://127.0.0.1:" & port & "/")
        server.Start()
        server.BeginGetContext(AddressOf Serve, Nothing)
        form.Show()
        Application.DoEvents()
        closer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        closer.Stop()
        form.Close()
        server.Close()
    End Sub

    ' Every request gets the current page, encoded as GBK.
    Private Sub Serve(ByVal result As IAsyncResult)
        Dim context = server.EndGetContext(result)
        server.BeginGetContext(AddressOf Serve, Nothing)
        Dim bytes = Encoding.GetEncoding("gbk").GetBytes(page)
        context.Response.OutputStream.Write(bytes, 0, bytes.Length)
        context.Response.Close()
    End Sub

    Private Sub closer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles closer.Tick
        For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
            boxes.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
            box.Close()
        Next
    End Sub

    Private Shared Function FreePort() As Integer
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        FreePort = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
    End Function

    Private Function Address(ByVal site As String) As String
        Return "http://127.0.0.1:" & port & "/" & site & "/item.htm"
    End Function

    Private Shared Function ShopPage(ByVal microscopeData As String) As String
        Return "<html><head><title>店铺首页</title><meta name=""microscope-data"" content=""" & microscopeData & """></head><body></body></html>"
    End Function

    ' Runs the message loop, as the program would, until the condition holds or ten seconds pass.
    ' An exception from a timer tick comes out of DoEvents here.
    Private Shared Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim clock = Stopwatch.StartNew()
        While Not condition() AndAlso clock.Elapsed.TotalSeconds < 10
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    <Fact>
    Public Sub StartShowsThePlaceholderInTheHeldWindow()
        Assert.Equal("请输入店辅页或宝贝页地址！", form.TextBox1.Text)
        Assert.Equal(New Drawing.Size(600, 400), form.Size)
        For Each helper As Control In {form.TextBox2, form.WebBrowser2, form.Button2}
            Assert.True(helper.Left >= form.Width, helper.Name)
        Next
    End Sub

    <Fact>
    Public Sub InstructionsShowNineNumberedLines()
        form.Button3.PerformClick()
        Dim lines = boxes.Single().Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(Enumerable.Range(1, 9).Select(Function(n) n & "."), lines.Select(Function(line) line.Substring(0, 2)))
    End Sub

    <Fact>
    Public Sub AddressBoxEmptiesOnClickAndWarnsOnOtherSitesWhenLeft()
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form.TextBox1, {EventArgs.Empty})
        Assert.Equal("", form.TextBox1.Text)
        form.TextBox1.Focus()
        For Each typed In "http://www.example.com/"
            form.TextBox1.AppendText(typed)
        Next
        Assert.Empty(boxes)
        form.Button1.Focus()
        Assert.StartsWith("你输入的页面地址有误", boxes.Single())
        form.TextBox1.Focus()
        form.TextBox1.Text = Address("taobao.com")
        form.Button1.Focus()
        Assert.Single(boxes)
    End Sub

    <Fact>
    Public Sub TaobaoCouponLinksTheShopOfThePage()
        page = ShopPage("shopId=61234567;userid=1234567;")
        form.TextBox1.Text = Address("taobao.com")
        Assert.Throws(Of Win32Exception)(Sub() form.Button1.PerformClick())
        Assert.Equal(page, form.TextBox2.Text)
        Assert.Contains("<a href=""http://shop61234567.taobao.com/ugo.htm?ali_trackid=", form.WebBrowser1.DocumentText)
        Assert.Contains("点击领取淘宝红包", form.WebBrowser1.DocumentText)
    End Sub

    <Fact>
    Public Sub TmallCouponLinksTheSellerOfThePage()
        page = ShopPage("shopId=7654321;userid=2223334")
        form.TextBox1.Text = Address("tmall.com")
        form.Button1.PerformClick()
        Assert.Throws(Of Win32Exception)(Sub() WaitFor(Function() False))
        form.Timer1.Stop()
        Assert.Contains("<a href=""http://ff.win.taobao.com/promotionOld.htm?id=2223334#0""", form.WebBrowser1.DocumentText)
        Assert.Contains("点击领取天猫优惠券", form.WebBrowser1.DocumentText)
    End Sub

    <Fact>
    Public Sub RawFetchDecodesThePageFromGbk()
        page = ShopPage("shopId=61234567;userid=1234567;")
        form.TextBox1.Text = Address("taobao.com")
        form.Button2.PerformClick()
        Assert.Equal(page, form.TextBox2.Text)
    End Sub

    <Fact>
    Public Sub AddressesAndPagesWithoutTheIdsAreRejected()
        form.TextBox1.Text = "http://www.example.com/"
        form.Button1.PerformClick()
        form.Button2.PerformClick()
        Assert.Equal({"1", "1"}, boxes.Select(Function(box) box.Substring(0, 1)))
        form.TextBox1.Text = Address("taobao.com")
        For Each rejected In {({"<html><head></head></html>", "2"}), ({ShopPage("userid=1;"), "3"}), ({ShopPage("shopId=1;userid=123456789012345"), "4"}), ({ShopPage("shopId=1;"), "5"})}
            page = rejected(0)
            form.Button1.PerformClick()
            Assert.StartsWith(rejected(1), boxes.Last())
        Next
        form.TextBox1.Text = "http://127.0.0.1:" & FreePort() & "/taobao.com/item.htm"
        form.Button1.PerformClick()
        Assert.Equal("error", form.TextBox2.Text)
        Assert.StartsWith("2", boxes.Last())
    End Sub

    <Fact>
    Public Sub TmallPageWithoutTheMarkerStopsTheTimer()
        page = "<html><head></head></html>"
        form.TextBox1.Text = Address("tmall.com")
        form.Button1.PerformClick()
        WaitFor(Function() boxes.Count > 0)
        Assert.False(form.Timer1.Enabled)
        Assert.StartsWith("2", boxes.Single())
    End Sub

    <Fact>
    Public Sub ChannelAndSideButtonsHandTheirAddressesToTheBrowser()
        For Each button In form.GroupBox1.Controls.OfType(Of Button)().Concat(form.GroupBox2.Controls.OfType(Of Button)()).Concat({form.Button26, form.Button27, form.Button28})
            Assert.Throws(Of Win32Exception)(Sub() button.PerformClick())
        Next
    End Sub
End Class

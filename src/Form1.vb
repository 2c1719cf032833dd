Public Class Form1
    ''' <summary>
    ''' Holds a script snippet that Form1_Load builds once. It is appended after the generated link
    ''' each time WebBrowser1 is filled, and it stays empty until the form has loaded.
    ''' </summary>
    Private 淘点金 As String = ""
    '定义一个函数,去取网页
    Public Function GetBody(ByVal priStrUrl As String) As String
        Dim strHTML As String = ""
        Dim objXML As Object
        Dim myByte() As Byte
        '建立一个 XMLHTTP 对象
        objXML = CreateObject("MSXML2.XMLHTTP")
        Try
            '可以通过 open 方法 传递参数给 带参数的 url
            objXML.open("Get", priStrUrl, False, "", "")
            '发送对 HTTP 请求
            objXML.send(Nothing)
            '返回的数据流
            myByte = objXML.responseBody
            ' Decoding responseBody ourselves, rather than reading text from the request object,
            ' fixes the character set at GBK whatever the server declares.
            strHTML = System.Text.Encoding.GetEncoding("gbk").GetString(myByte, 0, myByte.Length)
            objXML.abort()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return "error"
        End Try
        Return strHTML
    End Function
    ''' <summary>
    ''' Uses the same blocking request path as GetBody, but hands the bytes to BytesToBstr for
    ''' decoding. The result is returned by assigning to the function name, and a failure returns
    ''' "error2", which tells it apart from GetBody's "error".
    ''' </summary>
    Function GetPage(url)
        Dim http
        http = CreateObject("MSXML2.XMLHTTP") '初始化http控件
        Try
            http.Open("Get", url, False, "", "")
            http.Send() '发送请求
            '在此处将返回的ResponseBody转换为文本并输出
            GetPage = BytesToBstr(http.ResponseBody)
            http = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return "error2"
        End Try
        http = Nothing
    End Function
    ''' <summary>
    ''' Turns a byte array into a string by writing it into an ADODB stream as binary and reading it
    ''' back as GBK text.
    ''' </summary>
    Function BytesToBstr(ByVal body)
        Dim objstream
        objstream = CreateObject("adodb.stream")
        ' Type 1 is binary and Mode 3 is read/write, so the same stream can take the bytes and
        ' then be read back.
        objstream.Type = 1
        objstream.Mode = 3
        objstream.Open()
        objstream.Write(body)
        ' An ADODB stream only allows its Type to change at position 0, so this rewind must come
        ' before the switch to text.
        objstream.Position = 0
        objstream.Type = 2
        ' The charset must be set after the switch to text and before ReadText, because it governs
        ' how the stored bytes are decoded.
        objstream.Charset = "gbk"
        BytesToBstr = objstream.ReadText
        objstream.Close()
        objstream = Nothing
    End Function
    ''' <summary>
    ''' For a taobao.com address, this fetches the page into TextBox2 synchronously and then parses
    ''' shopid and userid from its head section. For a tmall.com address, it loads the page in
    ''' WebBrowser2 and returns, leaving the parsing to Timer1_Tick. Each failed parsing step shows
    ''' a numbered message and stops.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim body As String = ""
        Dim shopid As String = ""
        Dim userid As String = ""
        ' InStr returns a 1-based position, and any nonzero value counts as True. Lowercasing the
        ' input makes the domain match case-insensitive.
        If InStr(Me.TextBox1.Text.ToLower, "taobao.com") Then
            '淘宝优惠券获取！！！！！
            Me.TextBox2.Text = Me.GetBody(Me.TextBox1.Text)
            '开始获取优惠券列表
        ElseIf InStr(Me.TextBox1.Text.ToLower, "tmall.com") Then
            '加载天猫网页页面
            WebBrowser2.Navigate(Me.TextBox1.Text)
            ' The page is rendered by the browser control rather than fetched directly, and the
            ' timer gives it three seconds before Timer1_Tick reads its DocumentText.
            Me.Timer1.Interval = 3000 '三秒钟
            Me.Timer1.Start()
            '开始获取优惠券列表
            Return
        Else
            MessageBox.Show("1你输入的页面地址有误，请输入店辅页或宝贝页地址！如果您确认无误，请换本店的另一个页面查询！")
            Return
        End If
        ''''''''''取淘宝店辅红包''''''''''''''''''''
        body = Split(Me.TextBox2.Text, "</head>")(0)
        body = body.ToLower
        ' Only the text after the first microscope-data marker is kept, so the shopid and userid
        ' searches below see nothing that comes before it.
        If (InStr(body, "name=""microscope-data""")) Then
            body = Split(body, "name=""microscope-data""")(1)
        Else
            MessageBox.Show("2你输入的页面地址有误，请输入店辅页或宝贝页地址！如果您确认无误，请换本店的另一个页面查询！")
            Return
        End If
        If (InStr(body, "shopid=")) Then
            ' This takes at most 14 characters after "shopid=" and cuts them at the first
            ' semicolon. For example, "shopid=123456789;userid=…" gives "123456789;user" and then
            ' "123456789". If no semicolon falls within those 14 characters, the whole
            ' 14-character piece is kept.
            shopid = Mid(Split(body, "shopid=")(1), 1, 14)
            shopid = Split(shopid, ";")(0)
        Else
            MessageBox.Show("3你输入的页面地址有误，请输入店辅页或宝贝页地址！如果您确认无误，请换本店的另一个页面查询！")
            Return
        End If
        If (InStr(body, "userid=")) Then
            ' These are the same 14 characters, but the cut can also be at a double quote. For
            ' example, "userid=987654321"" gives "987654321". If neither character appears within
            ' the 14, the page is rejected.
            userid = Mid(Split(body, "userid=")(1), 1, 14)
            If (InStr(userid, ";")) Then
                userid = Split(userid, ";")(0)
            Else
                If (InStr(userid, """")) Then
                    userid = Split(userid, """")(0)
                Else
                    MessageBox.Show("4你输入的页面地址有误，请输入店辅页或宝贝页地址！如果您确认无误，请换本店的另一个页面查询！")
                    Return
                End If
            End If

        Else
            MessageBox.Show("5你输入的页面地址有误，请输入店辅页或宝贝页地址！如果您确认无误，请换本店的另一个页面查询！")
            Return
        End If
        If InStr(Me.TextBox1.Text.ToLower, "taobao.com") Then
            ' The parsed shopid is placed into the shop link, which is shown in WebBrowser1
            ' followed by the 淘点金 script and also opened in the default browser.
            Me.WebBrowser1.DocumentText = "<body><a href=""http://shop" + shopid + ".taobao.com/ugo.htm?ali_trackid=2:YOUR_PID_1:YOUR_TRACK_ID""  target=""_blank""><span>点击领取淘宝红包</span></a>" + 淘点金 + "</body>"
            System.Diagnostics.Process.Start("http://shop" + shopid + ".taobao.com/ugo.htm?ali_trackid=2:YOUR_PID_1:YOUR_TRACK_ID")
        ElseIf InStr(Me.TextBox1.Text.ToLower, "tmall.com") Then
            Me.WebBrowser1.DocumentText = "<a href=""http://ff.win.taobao.com/promotionOld.htm?id=" + userid + "#0""  target=""_blank"">点击领取天猫优惠券</a>"
        Else
            MessageBox.Show("1你输入的页面地址有误，请输入店辅页或宝贝页地址！如果您确认无误，请换本店的另一个页面查询！")
        End If
    End Sub

    ''' <summary>
    ''' An alternative fetch that only fills TextBox2 through GetPage and parses nothing for
    ''' taobao.com. For tmall.com it follows the same timer path as Button1, so Timer1_Tick still
    ''' does the parsing.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If InStr(Me.TextBox1.Text.ToLower, "taobao.com") Then
            '淘宝优惠券获取！！！！！
            Me.TextBox2.Text = GetPage(Me.TextBox1.Text)
            '开始获取优惠券列表
        ElseIf InStr(Me.TextBox1.Text.ToLower, "tmall.com") Then
            '加载天猫网页页面
            WebBrowser2.Navigate(Me.TextBox1.Text)
            Me.Timer1.Interval = 3000 '三秒钟
            Me.Timer1.Start()
            '开始获取优惠券列表
        Else
            MessageBox.Show("1你输入的页面地址有误，请输入店辅页或宝贝页地址！如果您确认无误，请换本店的另一个页面查询！")
        End If

    End Sub

    ''' <summary>
    ''' Clears the box on every click, which removes user-typed text as well as the prompt set in
    ''' Form1_Load.
    ''' </summary>
    Private Sub TextBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Click
        Me.TextBox1.Text = ""
    End Sub

    ''' <summary>
    ''' Runs every three seconds after a tmall.com page starts loading in WebBrowser2. It applies
    ''' the same head-section parsing as Button1_Click, and it stops the timer after success or any
    ''' error.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim body As String = ""
        Dim shopid As String = ""
        Dim userid As String = ""
        '获取天猫店的优惠券'
        body = WebBrowser2.DocumentText()
        ' While the document is still empty the timer keeps running, so the check repeats on the
        ' next three-second tick until content appears.
        If (body = "") Then
            Return
        End If
        body = Split(body, "</head>")(0)
        body = body.ToLower
        If (InStr(body, "name=""microscope-data""")) Then
            body = Split(body, "name=""microscope-data""")(1)
        Else
            ' The timer is stopped before the message box appears, so further ticks cannot repeat
            ' the check and show more messages while this one is open.
            Me.Timer1.Stop()
            MessageBox.Show("2你输入的页面地址有误，请输入店辅页或宝贝页地址！如果您确认无误，请换本店的另一个页面查询！")
            Return
        End If
        If (InStr(body, "shopid=")) Then
            shopid = Mid(Split(body, "shopid=")(1), 1, 14)
            shopid = Split(shopid, ";")(0)
        Else
            Me.Timer1.Stop()
            MessageBox.Show("3你输入的页面地址有误，请输入店辅页或宝贝页地址！如果您确认无误，请换本店的另一个页面查询！")
            Return
        End If
        If (InStr(body, "userid=")) Then
            userid = Mid(Split(body, "userid=")(1), 1, 14)
            If (InStr(userid, ";")) Then
                userid = Split(userid, ";")(0)
            Else
                If (InStr(userid, """")) Then
                    userid = Split(userid, """")(0)
                Else
                    Me.Timer1.Stop()
                    MessageBox.Show("4你输入的页面地址有误，请输入店辅页或宝贝页地址！如果您确认无误，请换本店的另一个页面查询！")
                    Return
                End If
            End If

        Else
            Me.Timer1.Stop()
            MessageBox.Show("5你输入的页面地址有误，请输入店辅页或宝贝页地址！如果您确认无误，请换本店的另一个页面查询！")
            Return
        End If
        ' Only userid goes into the coupon link. The link and the 淘点金 script are shown in
        ' WebBrowser1, and the same page is opened in the default browser.
        Me.WebBrowser1.DocumentText = "<body><a href=""http://ff.win.taobao.com/promotionOld.htm?id=" + userid + "#0""  target=""_blank"">点击领取天猫优惠券</a>" + 淘点金 + "</body>"
        System.Diagnostics.Process.Start("http://ff.win.taobao.com/promotionOld.htm?id=" + userid + "#0")
        ' Stopping here ends the polling, so the page is opened once and not on every later tick.
        Me.Timer1.Stop()
    End Sub

    ''' <summary>
    ''' Builds a numbered usage note, one CRLF-terminated line per item, and shows it in a single
    ''' message box.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim 说明 As String
        说明 = "1.可输入你要购买宝贝所在店辅任一页面的地址。" + vbCrLf
        说明 += "2.如果提示错误，请换个页面查询，红包是在全店通用的。" + vbCrLf
        说明 += "3.淘宝查得的是红包，天猫店查得的是优惠券。" + vbCrLf
        说明 += "4.领取成功会自动打开领取页面，因为是在您的默认浏览器中打开，如有杀毒软件拦截，请放行。" + vbCrLf
        说明 += "5.如果没有自动打开，点击软件生成的链接也是一样的。" + vbCrLf
        说明 += "6.领取的红包在您提交定单后，选付款方式时可使用。" + vbCrLf
        说明 += "7.红包使用方法：https://cshall.alipay.com/lab/help_detail.htm?help_id=211842。" + vbCrLf
        说明 += "8.如果您在使用过程中有什么意见或问题，可随时联系我们，谢谢您的支持。" + vbCrLf
        说明 += "9.部分店辅是没有红包的，有些优惠券是查不到的，但一般会显示在店辅首页。" + vbCrLf
        MessageBox.Show(说明)

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Suppressing script errors keeps pages loaded into either browser control from raising
        ' error dialogs for their own scripts.
        WebBrowser2.ScriptErrorsSuppressed = True
        WebBrowser1.ScriptErrorsSuppressed = True
        ' This prompt text is one of the values TextBox1_Leave accepts without warning.
        Me.TextBox1.Text = "请输入店辅页或宝贝页地址！"
        '初始化APITKpid_Code
        淘点金 = "<script type=""text/javascript"">" + vbCrLf
        淘点金 += "(function(win,doc){" + vbCrLf
        淘点金 += "var s = doc.createElement(""script""), h = doc.getElementsByTagName(""head"")[0];" + vbCrLf
        淘点金 += "if (!win.alimamatk_show) {" + vbCrLf
        淘点金 += " s.charset = ""gbk"";" + vbCrLf
        淘点金 += "s.async = true;" + vbCrLf
        淘点金 += "s.src = ""http://a.alimama.cn/tkapi.js"";" + vbCrLf
        淘点金 += "h.insertBefore(s, h.firstChild);" + vbCrLf
        淘点金 += "};" + vbCrLf
        淘点金 += "var o = {" + vbCrLf
        淘点金 += " pid: ""YOUR_PID_1"",/*推广单元ID，用于区分不同的推广渠道*/" + vbCrLf
        淘点金 += "appkey: """",/*通过TOP平台申请的appkey，设置后引导成交会关联appkey*/" + vbCrLf
        淘点金 += " unid: """",/*自定义统计字段*/" + vbCrLf
        淘点金 += "type: ""click"" /* click 组件的入口标志 （使用click组建必设）*/" + vbCrLf
        淘点金 += "};" + vbCrLf
        淘点金 += "win.alimamatk_onload = win.alimamatk_onload || [];" + vbCrLf
        淘点金 += "win.alimamatk_onload.push(o);" + vbCrLf
        淘点金 += " })(window,document);" + vbCrLf
        淘点金 += "</script>" + vbCrLf
    End Sub

    ''' <summary>
    ''' Warns when the box is left holding anything other than a taobao.com or tmall.com address,
    ''' the initial prompt, or an empty string. Or evaluates every operand, so all four tests run
    ''' each time.
    ''' </summary>
    Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        If InStr(Me.TextBox1.Text.ToLower, "taobao.com") Or InStr(Me.TextBox1.Text.ToLower, "tmall.com") Or Me.TextBox1.Text = "请输入店辅页或宝贝页地址！" Or Me.TextBox1.Text = "" Then

        Else
            MessageBox.Show("你输入的页面地址有误，请输入店辅页或宝贝页地址！如果您确认无误，请换本店的另一个页面查询！")
        End If
    End Sub

    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Any resize is undone by pinning the form at 600 by 400. Each reset fires Resize again,
        ' but that second pass finds the size already correct.
        If Me.Width <> 600 Then
            Me.Width = 600
        End If
        If Me.Height <> 400 Then
            Me.Height = 400
        End If
        ' TextBox2, WebBrowser2 and Button2 are moved to an x position equal to the form's width
        ' and shrunk to 50 by 50, which puts them past the right edge of the form.
        Me.TextBox2.SetBounds(Me.Width, 100, 50, 50)
        Me.WebBrowser2.SetBounds(Me.Width, 100, 50, 50)
        Me.Button2.SetBounds(Me.Width, 100, 50, 50)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' This and the following button handlers each pass one fixed address to Process.Start,
        ' which opens it through the shell in the user's default handler.
        System.Diagnostics.Process.Start("http://s.click.taobao.com/t?e=YOUR_CLICK_TOKEN_1")
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        System.Diagnostics.Process.Start("http://s.click.taobao.com/t?e=YOUR_CLICK_TOKEN_2")
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        System.Diagnostics.Process.Start("http://temai.taobao.com?pid=YOUR_PID_2")
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        System.Diagnostics.Process.Start("http://ai.taobao.com?pid=YOUR_PID_2")
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        System.Diagnostics.Process.Start(" http://ai.taobao.com/sales/list.htm?pid=YOUR_PID_2")
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        System.Diagnostics.Process.Start("http://ai.taobao.com/style/index.htm?pid=YOUR_PID_2")
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        System.Diagnostics.Process.Start("http://ai.taobao.com/collect/list.htm?channelId=4&pid=YOUR_PID_2")
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        System.Diagnostics.Process.Start("http://ai.taobao.com/auction/index.htm?pid=YOUR_PID_2")
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        System.Diagnostics.Process.Start("http://ai.m.taobao.com?pid=YOUR_PID_2")
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        System.Diagnostics.Process.Start("http://ai.m.taobao.com/bu.html?id=2&pid=YOUR_PID_2")
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        System.Diagnostics.Process.Start("http://ai.m.taobao.com/bu.html?id=3&pid=YOUR_PID_2")
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        System.Diagnostics.Process.Start("http://ai.m.taobao.com/bu.html?id=3&pid=YOUR_PID_2")
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        System.Diagnostics.Process.Start("http://ai.m.taobao.com/hongbao/list.html?pid=YOUR_PID_2")
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        System.Diagnostics.Process.Start("http://ai.m.taobao.com/bu.html?back=true&id=6&pid=YOUR_PID_2")
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        System.Diagnostics.Process.Start("http://ai.m.taobao.com/channel.html?id=1&pid=YOUR_PID_2")
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        System.Diagnostics.Process.Start("http://ai.m.taobao.com/channel.html?id=2&pid=YOUR_PID_2")
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        System.Diagnostics.Process.Start("http://ai.m.taobao.com/channel.html?id=3&pid=YOUR_PID_2")
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        System.Diagnostics.Process.Start("http://ai.m.taobao.com/channel.html?id=4&pid=YOUR_PID_2")
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        System.Diagnostics.Process.Start("http://ai.m.taobao.com/channel.html?id=5&pid=YOUR_PID_2")
    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        System.Diagnostics.Process.Start("http://ai.m.taobao.com/channel.html?id=6&pid=YOUR_PID_2")
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        System.Diagnostics.Process.Start("http://ai.m.taobao.com/channel.html?id=7&pid=YOUR_PID_2")
    End Sub

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        System.Diagnostics.Process.Start("http://ai.m.taobao.com/channel.html?id=8&pid=YOUR_PID_2")
    End Sub

    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        System.Diagnostics.Process.Start("http://pan.baidu.com/share/home?uk=1000000001#category/type=0")
    End Sub

    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        ' A custom protocol scheme is passed to the shell, so it only opens if some program has
        ' registered a handler for it.
        System.Diagnostics.Process.Start("tencent://message/?uin=10000001&&Site=飞答软件&&Menu=yes")
    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        System.Diagnostics.Process.Start("https://cshall.alipay.com/lab/help_detail.htm?help_id=211842")
    End Sub
End Class

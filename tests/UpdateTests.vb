Imports System.Net
Imports System.Reflection
Imports SmartGenHEM
Imports HEM

''' <summary>
''' 升级检测窗口 Frm_UpDate，如程序启动（Click_OnLineUpdate False）或菜单“检查更新”（True）时那样显示。
''' 升级服务器是测试自己在 localhost 空闲端口上开的 HTTPS HttpListener（按路径答文件内容，没有的路径答 404；证书由
''' tests/run.sh 经 stubs/update/cert.sh 做好并设为可信，复制成此端口的），
''' 浏览器是 stubs/bin/xdg-open（放到 PATH 最前，打开的网址记在 XDG_OPEN_LOG 指向的文件里）。
''' </summary>
Public Class UpdateTests
    Implements IDisposable

    ''' <summary>
    ''' The version list is served at this path, and Offer changes or removes it.
    ''' </summary>
    Private Const XmlPath As String = "/data/download/HEM4100.xml"
    Private ReadOnly Ini As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "HEM.ini")
    Private ReadOnly OldIni As String
    Private ReadOnly Log As String = Path.Combine(Path.GetTempPath(), "xdg-open-" & Guid.NewGuid().ToString("N") & ".log")
    Private ReadOnly Server As New HttpListener
    ''' <summary>
    ''' The port is chosen once per instance. Both the listener prefix and the certificate file
    ''' names use it.
    ''' </summary>
    Private ReadOnly Port As Integer = FreePort()
    ''' <summary>服务器上的文件：路径 → 内容。</summary>
    Private ReadOnly Files As New Dictionary(Of String, String)
    Private Hits As Integer
    ''' <summary>窗口读到的当前版本（Application.ProductVersion）及比它新、旧的版本号。</summary>
    Private ReadOnly Cur, Newer, Older As String
    ''' <summary>测试前的设置（语言、提醒、检查方式、服务器、串口），结束时恢复。</summary>
    Private ReadOnly Saved() As Object = {Common.Language, Common.StartUpdate, Common.Click_OnLineUpdate, Common.UpdateServer, Common.PortName}
    Private ReadOnly OldLog As String = Environment.GetEnvironmentVariable("XDG_OPEN_LOG")

    Public Sub New()
        '与 Mono 的 Application.ProductVersion 相同：入口程序集的信息版本；运行器的应用程序域没有入口程序集时取调用者 HEM.dll 的
        Dim a As Assembly = If(Assembly.GetEntryAssembly(), GetType(Frm_UpDate).Assembly)
        Cur = a.GetCustomAttributes(GetType(AssemblyInformationalVersionAttribute), True).Cast(Of AssemblyInformationalVersionAttribute)().Select(Function(x) x.InformationalVersion).DefaultIfEmpty(a.GetName().Version.ToString()).First()
        ' Shift relies on exactly four single-digit parts.
        Assert.Matches("^(\d\.){3}\d$", Cur)
        Newer = Shift(Cur, 1)
        Older = Shift(Cur, -1)

        Dim certs As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), ".mono", "httplistener")
        For Each ext In {".cer", ".pvk"}
            ' Mono's HttpListener finds its certificate by port number, so the localhost pair is
            ' copied under this port's name, overwriting any earlier copy.
            File.Copy(Path.Combine(certs, "localhost" & ext), Path.Combine(certs, Port & ext), True)
        Next
        Server.Prefixes.Add("https://localhost:" & Port & "/")
        Server.Start()
        ' This arms the first asynchronous accept; Answer re-arms it for each later request.
        Server.BeginGetContext(AddressOf Answer, Nothing)

        Dim bin As String = Path.Combine(Root, "stubs", "bin")
        ' stubs/bin is prepended only once, so its xdg-open is found before any other on the PATH.
        If Not Environment.GetEnvironmentVariable("PATH").StartsWith(bin & ":") Then Environment.SetEnvironmentVariable("PATH", bin & ":" & Environment.GetEnvironmentVariable("PATH"))
        Environment.SetEnvironmentVariable("XDG_OPEN_LOG", Log)

        If File.Exists(Ini) Then OldIni = File.ReadAllText(Ini)
        ' The settings select the first language, turn on the startup check, name a port device
        ' that does not exist, and point UpdateServer at this listener as host:port.
        File.WriteAllText(Ini, "Language=0" & vbLf & "StartUpdate=1" & vbLf & "PortName=/nonexistent" & vbLf & "UpdateServer=localhost:" & Port & vbLf)
        FrmMain.Hem = New HEM4100.HEM4100("HEM4100")
        '曾见指针停在窗口上时 Mono 的 DoEvents 一直取到消息（SetCursor）而不返回：把指针移到屏幕角上
        Cursor.Position = New Drawing.Point(Screen.PrimaryScreen.Bounds.Right - 1, Screen.PrimaryScreen.Bounds.Bottom - 1)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
        Server.Close()
        ' If there was no settings file before the test, the one written here is removed;
        ' otherwise the old contents are restored.
        If OldIni Is Nothing Then File.Delete(Ini) Else File.WriteAllText(Ini, OldIni)
        File.Delete(Log)
        Environment.SetEnvironmentVariable("XDG_OPEN_LOG", OldLog)
        ' The indexes follow the order of the Saved initializer.
        Common.Language = Saved(0) : Common.StartUpdate = Saved(1) : Common.Click_OnLineUpdate = Saved(2)
        Common.UpdateServer = Saved(3) : Common.PortName = Saved(4)
    End Sub

    Private Shared Function FreePort() As Integer
        ' Port 0 lets the system pick a free port. The listener is stopped at once, so nothing
        ' answers on it; tests also use this as an address where no server is running.
        Dim l As New Sockets.TcpListener(IPAddress.Loopback, 0)
        l.Start()
        FreePort = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
    End Function

    Private Sub Answer(ByVal ar As IAsyncResult)
        Dim ctx As HttpListenerContext
        Try
            ' EndGetContext throws once the server has been closed, which ends the loop. Otherwise
            ' the next accept is armed before this request is answered.
            ctx = Server.EndGetContext(ar)
            Server.BeginGetContext(AddressOf Answer, Nothing)
        Catch ex As Exception
            Return   '已停止
        End Try
        ' Every request is counted, including ones answered with 404, so an unchanged count proves
        ' no request was made.
        Threading.Interlocked.Increment(Hits)
        Dim body As String = Nothing
        SyncLock Files
            ' The lookup uses the path only, under the same lock that Offer and the tests take
            ' when changing Files.
            Files.TryGetValue(ctx.Request.Url.AbsolutePath, body)
        End SyncLock
        If body Is Nothing Then
            ctx.Response.StatusCode = 404
        Else
            Dim b() As Byte = Text.Encoding.UTF8.GetBytes(body)
            ' The length is set before the body is written.
            ctx.Response.ContentLength64 = b.Length
            ctx.Response.OutputStream.Write(b, 0, b.Length)
        End If
        ctx.Response.Close()
    End Sub

    ''' <summary>服务器上的版本列表：stubs 里的 HEM4100.xml，版本号换成 Ver；Nothing 时删去（404）。</summary>
    Private Sub Offer(ByVal Ver As String)
        SyncLock Files
            If Ver Is Nothing Then
                Files.Remove(XmlPath)
            Else
                ' The stub file's VersionNumber element text is replaced with Ver.
                Files(XmlPath) = Text.RegularExpressions.Regex.Replace(File.ReadAllText(Path.Combine(Root, "stubs/update" & XmlPath)),
                                                                       "<VersionNumber>.*</VersionNumber>", "<VersionNumber>" & Ver & "</VersionNumber>")
            End If
        End SyncLock
    End Sub

    ''' <summary>四位一位数的版本号加减 d（1.0.0.0 → 1.0.0.1 / 0.9.9.9）。</summary>
    Private Shared Function Shift(ByVal Ver As String, ByVal d As Integer) As String
        Return String.Join(".", (CInt(Ver.Replace(".", "")) + d).ToString("0000").Select(Function(c) CStr(c)))
    End Function

    ''' <summary>改设置文件的一项。</summary>
    Private Sub SetIni(ByVal Key As String, ByVal Value As Object)
        ' Any old line for the key is removed and the new one is appended at the end.
        File.WriteAllLines(Ini, File.ReadAllLines(Ini).Where(Function(l) Not l.StartsWith(Key & "=")).Concat({Key & "=" & Value}))
    End Sub

    ''' <summary>如程序那样读设置文件，再显示升级检测窗口（启动时或菜单“检查更新”）。</summary>
    Private Function Open(ByVal OnDemand As Boolean) As Frm_UpDate
        Common.ReadInitValue()
        ' The mode is set after ReadInitValue has read the settings file.
        Common.Click_OnLineUpdate = OnDemand
        Dim f As New Frm_UpDate
        f.Show()
        Pump()
        Return f
    End Function

    Private Function MainWindow() As FrmMain
        ' SingleOrDefault throws if two main windows are open, which is why each case closes the
        ' one it opened.
        Return Application.OpenForms.OfType(Of FrmMain)().SingleOrDefault()
    End Function

    ''' <summary>替身浏览器记下的网址，等到至少 n 个（最多 5 秒）。</summary>
    Private Function Opened(ByVal n As Integer) As String()
        ' The log is polled every 50 ms for up to 5 seconds. Whatever is there is returned even if
        ' there are fewer than n lines, so the assertion shows the actual list.
        Dim t As DateTime = DateTime.Now.AddSeconds(5)
        Do
            If File.Exists(Log) AndAlso File.ReadAllLines(Log).Length >= n Then Exit Do
            Threading.Thread.Sleep(50)
        Loop While DateTime.Now < t
        Return If(File.Exists(Log), File.ReadAllLines(Log), New String() {})
    End Function

    <Fact>
    Public Sub StartUp_NewerShowsVersionsAndChangesElseGoesToMainWindow()
        '有新版本：按设置的语言显示当前、最新版本和更新内容（第一条展开）
        Dim head() As String = {"当前版本:V{0}" & vbCrLf & "最新版本:{1}", "Current Version:V{0}" & vbCrLf & "Latest  Version:{1}", "當前版本:V{0}" & vbCrLf & "最新版本:{1}"}
        Dim first() As String = {"修正发动机转速校准的显示", "Fixed the engine speed calibration display", "修正發動機轉速校準的顯示"}
        Offer(Newer)
        For lang As Integer = 0 To 2
            SetIni("Language", lang)
            Dim f = Open(False)
            Assert.True(f.Visible)
            Assert.Null(MainWindow())
            Assert.Equal(String.Format(head(lang), Cur, Newer), Find(Of Label)(f, "Label1").Text)
            Dim tv = Find(Of TreeView)(f, "TreeView1")
            Assert.Equal({"V1.0.0.1  2026-12-01", "V1.0.0.0  2026-10-15"}, tv.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            Assert.Equal(first(lang), tv.Nodes(0).Nodes(0).Text)
            Assert.True(tv.Nodes(0).IsExpanded)
            f.Close()
        Next

        '同一版本、旧版本、服务器不通：显示主窗口，关闭本窗口
        For Each v In {Cur, Older, Nothing}
            Offer(v)
            ' With no list to serve, the server address is changed to a port where nothing
            ' listens.
            If v Is Nothing Then SetIni("UpdateServer", "localhost:" & FreePort())
            Dim f = Open(False)
            Assert.True(f.IsDisposed, v)
            Assert.True(MainWindow().Visible, v)
            ' The main window is closed so that MainWindow finds at most one in the next case.
            MainWindow().Close()
            Pump()
        Next
    End Sub

    <Fact>
    Public Sub OnDemand_ShowsNetworkFileAndVersionOutcomes()
        ' A free port with nothing listening stands for a server that cannot be reached.
        Dim down As String = "localhost:" & FreePort()
        Dim up As String = "localhost:" & Port
        '服务器、版本（Nothing：没有文件；"x"：不是 XML）、文字、可升级、有更新内容
        Dim cases(,) As Object = {
            {down, Newer, Info(ParaSet.info_Text.网络检测失败), False, False},
            {up, Nothing, Info(ParaSet.info_Text.该型号控制器的测试软件尚未上传), False, False},
            {up, "x", Info(ParaSet.info_Text.文件错误请与厂家联系), False, False},
            {up, Newer, "当前版本:V" & Cur & vbCrLf & "最新版本:" & Newer, True, True},
            {up, Cur, "当前版本:V" & Cur & vbCrLf & "您的测试软件已经是最新版本!", False, False},
            {up, Older, "当前版本:V" & Cur & vbCrLf & "您的测试软件已经是最新版本!", False, False},
            {up, "1.0.0", "版本号有误，请通知厂商！", False, False}}
        For i As Integer = 0 To cases.GetLength(0) - 1
            SetIni("UpdateServer", cases(i, 0))
            ' "x" marks the case where the server returns a body that is not XML.
            If cases(i, 1) = "x" Then
                SyncLock Files
                    Files(XmlPath) = "HEM4100 " & Newer
                End SyncLock
            Else
                Offer(cases(i, 1))
            End If
            Dim f = Open(True)
            Assert.Equal(cases(i, 2), Find(Of Label)(f, "Label1").Text)
            Assert.Equal(cases(i, 3), Find(Of Button)(f, "Button1").Enabled)
            ' Version nodes appear only in the case where an upgrade is offered.
            Assert.Equal(cases(i, 4), Find(Of TreeView)(f, "TreeView1").Nodes.Count > 0)
            Assert.Null(MainWindow())
            f.Close()
        Next
        '程序自身版本号有误（运行器里的 ProductVersion 是 HEM.dll 的，无法在窗口里造出）
        Using f As New Frm_UpDate
            Assert.Equal(2, CInt(f.ChkVersionType("1.0.0", Newer)))
            Assert.Equal(0, CInt(f.ChkVersionType("V" & Cur, Newer)))
        End Using
    End Sub

    <Fact>
    Public Sub UpgradeAndLink_OpenAddressesInBrowser()
        Offer(Newer)
        Dim f = Open(False)
        Dim link = Find(Of LinkLabel)(f, "LinkLabel1")
        ' The protected OnLinkClicked is invoked with the first link, just as a click would raise
        ' it.
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
        Assert.Equal({"http://www.vendor.example"}, Opened(1))
        ' The download address is built from the server, the download path and the offered
        ' version, followed by ".rar".
        Find(Of Button)(f, "Button1").PerformClick()
        Pump()
        Assert.Equal({"http://www.vendor.example", "https://localhost:" & Port & "/data/download/HEM4100" & Newer & ".rar"}, Opened(2))
        '启动时选升级：窗口关闭，不进主窗口（程序结束）
        Assert.True(f.IsDisposed)
        Assert.Null(MainWindow())
    End Sub

    <Fact>
    Public Sub DontRemind_IsSavedAndNextStartGoesToMainWindow()
        Offer(Newer)
        Dim f = Open(False)
        ' Checking the box writes StartUpdate=0 to the settings file at once, and the server line
        ' is left in place.
        Find(Of CheckBox)(f, "CheckBox1").Checked = True
        Assert.Contains("StartUpdate=0", File.ReadAllLines(Ini))
        Assert.Contains("UpdateServer=localhost:" & Port, File.ReadAllLines(Ini))
        Find(Of Button)(f, "Button2").PerformClick()     '暂不升级
        Pump()
        Assert.True(f.IsDisposed)
        MainWindow().Close()
        Pump()

        '下次启动：不问服务器，直接显示主窗口
        Common.StartUpdate = True
        Dim before As Integer = Hits
        f = Open(False)
        Assert.True(f.IsDisposed)
        Assert.True(MainWindow().Visible)
        Assert.Equal(before, Hits)

        '“检查更新”里勾选框显示此设置，取消勾选再存回
        f = Open(True)
        Dim chk = Find(Of CheckBox)(f, "CheckBox1")
        Assert.True(chk.Checked)
        ' Unchecking the box writes the setting back as 1.
        chk.Checked = False
        Assert.Contains("StartUpdate=1", File.ReadAllLines(Ini))
    End Sub

    <Fact>
    Public Sub Texts_InThreeLanguages()
        '窗口标题、升级、暂不升级（启动时）/取消（检查更新）、不再提醒
        Dim t(,) As String = {{"检测更新", "升级", "暂不升级", "取消", "以后不再提醒"},
                              {"Check for Updates", "Upgrade", "Later", "Cancel", "Don't remind anymore."},
                              {"檢測更新", "升級", "暫不升級", "取消", "以後不再提醒"}}
        Offer(Newer)
        For lang As Integer = 0 To 2
            SetIni("Language", lang)
            For Each onDemand In {False, True}
                Dim f = Open(onDemand)
                Assert.Equal(t(lang, 0), f.Text)
                Assert.Equal(t(lang, 1), Find(Of Button)(f, "Button1").Text)
                ' Button2's text depends on the mode: "later" at startup, "cancel" on demand.
                Assert.Equal(t(lang, If(onDemand, 3, 2)), Find(Of Button)(f, "Button2").Text)
                Assert.Equal(t(lang, 4), Find(Of CheckBox)(f, "CheckBox1").Text)
                '布局取自资源：各控件都在窗口内互不重叠，两行版本文字放得下
                Dim inPanel = AllControls(Find(Of Panel)(f, "Panel1")).Where(Function(c) c.Parent.Name = "Panel1").ToList()
                Assert.All(inPanel, Sub(c) Assert.True(f.ClientRectangle.Contains(c.Bounds), c.Name))
                Assert.False(inPanel.Any(Function(a) inPanel.Any(Function(b) a IsNot b AndAlso a.Bounds.IntersectsWith(b.Bounds))))
                Dim lbl = Find(Of Label)(f, "Label1")
                ' The label must be at least two font heights tall to fit both version lines.
                Assert.True(lbl.Height >= 2 * lbl.Font.Height)
                Assert.Equal("www.vendor.example", Find(Of LinkLabel)(f, "LinkLabel1").Text)
                f.Close()
            Next
        Next
    End Sub
End Class

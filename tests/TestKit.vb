Imports System.Reflection
Imports SmartGenHEM
Imports HEM

''' <summary>
''' 测试共用：启动主窗口和型号、处理消息、选树节点、自动关闭消息框，以及在 pty 上启动替身控制器
''' （stubs/device）并驱动通讯周期。
''' </summary>
Public Module TestKit
    ''' <summary>仓库根目录（含 HEM4100 的目录）。</summary>
    Public ReadOnly Property Root As String
        Get
            ' The loop climbs parent directories from the base directory until it finds one
            ' containing HEM4100. The trailing "/" is trimmed because GetDirectoryName of a path
            ' ending in "/" returns that same directory, and the loop would never climb.
            Dim d As String = AppDomain.CurrentDomain.BaseDirectory
            Do Until Directory.Exists(Path.Combine(d, "HEM4100"))
                d = Path.GetDirectoryName(d.TrimEnd("/"c))
            Loop
            Return d
        End Get
    End Property

    ''' <summary>
    ''' 关闭所有窗体，按语言建立型号并显示主窗口（其 Load 打开第一个节点的画面）。Live 为 False 时停掉
    ''' 主窗口驱动 Main_Cycle 的定时器，由测试用 Cycle 逐步驱动。
    ''' </summary>
    Public Function StartMain(Optional ByVal Lang As Common._Language = Common._Language.简体中文, Optional ByVal Live As Boolean = False) As FrmMain
        ' Forms from a previous test are closed before the shared state is reset, so none of them
        ' react to the reset.
        CloseAll()
        Common.Language = Lang
        '程序启动时的状态：串口未打开
        Common.ComData_Err = False
        Common.Com_Err = True
        Common.WorkNum = 0
        Common.MonitorName = ""
        Common.RemoteContorlFlag = 0
        Common.fr = Nothing
        ' New objects replace the shared tables and strings, so values from one test do not carry
        ' over to the next.
        HEM4100.ZK = New HEM4100._ZK
        HEM4100.Config_string = New HEM4100._LabelString
        HEM4100.Monitor_string = New HEM4100._LabelString
        HEM4100.WriteZKFlag = False
        Array.Clear(HEM4100.RealTimeData, 0, HEM4100.RealTimeData.Length)
        Array.Clear(HEM4100.BitData, 0, HEM4100.BitData.Length)
        '字库文件放在 Application.StartupPath（测试时是运行器的目录），GetZiku 从那里读
        Dim zk As String = Path.Combine(Application.StartupPath, "hzk12f.dat")
        ' The file is copied only when it is missing, and later starts reuse the copy.
        If Not File.Exists(zk) Then File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "hzk12f.dat"), zk)
        FrmMain.Hem = New HEM4100.HEM4100("HEM4100")
        Dim main As New FrmMain
        main.Show()
        ' The timer is not public, so it is reached through reflection and disabled right after
        ' Show, before any message has been processed.
        If Not Live Then CType(main.GetType().GetProperty("Timer1", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(main), Timer).Enabled = False
        ' Pumping lets the main window's Load run and the first node's screen appear.
        Pump()
        Return main
    End Function

    Public Sub CloseAll()
        ' The list is copied first because closing removes forms from OpenForms while the loop is
        ' running.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Close()
            f.Dispose()
        Next
        Pump()
    End Sub

    ''' <summary>处理窗口消息 ms 毫秒（定时器在此期间触发）。</summary>
    Public Sub Pump(Optional ByVal ms As Integer = 50)
        ' The loop always runs at least once, even with ms at 0. The 5 ms sleep lets timers come
        ' due between DoEvents calls.
        Dim t As DateTime = DateTime.Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop While DateTime.Now < t
    End Sub

    ''' <summary>
    ''' Controls are collected depth-first, each parent before its children; c itself is not
    ''' included.
    ''' </summary>
    Public Function AllControls(ByVal c As Control) As List(Of Control)
        Dim l As New List(Of Control)
        For Each x As Control In c.Controls
            l.Add(x)
            l.AddRange(AllControls(x))
        Next
        Return l
    End Function

    Public Function Find(Of T As Control)(ByVal c As Control, ByVal Name As String) As T
        ' First throws when no control of type T has the name, so a missing control fails the test
        ' at once.
        Return AllControls(c).OfType(Of T).First(Function(x) x.Name = Name)
    End Function

    ''' <summary>按节点键选中主窗口树上的节点（引发 AfterSelect → TreeViewEvents）。</summary>
    Public Sub SelectNode(ByVal main As Form, ByVal Key As String)
        Dim tv As TreeView = AllControls(main).OfType(Of TreeView).First()
        ' Nodes.Find with True matches the node key at any depth, and First throws if there is
        ' none.
        tv.SelectedNode = tv.Nodes.Find(Key, True).First()
        Pump()
    End Sub

    ''' <summary>
    ''' 在作用期间每 100 ms 关闭出现的消息框（记下文字）；输入框填 Answer 后确定。
    ''' </summary>
    Public Class DialogCloser
        Implements IDisposable
        Public ReadOnly Texts As New List(Of String)
        Public Answer As String = ""
        ''' <summary>
        ''' This is a Windows Forms timer, so Tick runs on the UI thread and only while messages are
        ''' processed (Pump, Cycle, CycleUntil).
        ''' </summary>
        Private ReadOnly Tmr As New Timer With {.Interval = 100}

        Public Sub New(Optional ByVal Answer As String = "")
            Me.Answer = Answer
            AddHandler Tmr.Tick, AddressOf Tick
            Tmr.Start()
        End Sub

        Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                ' Only modal forms are handled. A form with a private msgbox_text field is treated
                ' as a message box and closed. Otherwise, a form with a TextBox and at most five
                ' direct controls gets Answer typed in and its first Button clicked; its label
                ' text is recorded with a leading "?".
                If Not f.Modal Then Continue For
                Dim fi As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                If fi IsNot Nothing Then
                    Texts.Add(CStr(fi.GetValue(f)))
                    f.Close()
                ElseIf AllControls(f).OfType(Of TextBox).Any() AndAlso f.Controls.Count <= 5 Then
                    Texts.Add("?" & String.Join("", AllControls(f).OfType(Of Label).Select(Function(l) l.Text)))
                    AllControls(f).OfType(Of TextBox).First().Text = Answer
                    AllControls(f).OfType(Of Button).First().PerformClick()
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' The timer is stopped before it is disposed, so no tick runs during disposal.
            Tmr.Stop()
            Tmr.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' 替身控制器：写入存储文件，用 socat 建一对 pty，在一端启动 stubs/device，程序的串口指向另一端。
    ''' 测试进程需带 LD_PRELOAD=stubs/modemlines.so（README 的测试命令已设置）。
    ''' </summary>
    Public Class Device
        Implements IDisposable
        ''' <summary>
        ''' Each device gets its own short random folder, so pty links and store files from
        ''' different tests never collide.
        ''' </summary>
        Public ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "hemdev-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Public ReadOnly StoreFile As String
        Public ReadOnly Output As New List(Of String)
        Private ReadOnly Socat As Process
        Private ReadOnly Dev As Process

        Public Sub New(ByVal Store As String)
            Directory.CreateDirectory(Dir)
            StoreFile = Path.Combine(Dir, "store.txt")
            File.WriteAllText(StoreFile, Store)
            ' socat makes a pair of linked ptys as symlinks named dev and com inside Dir. The
            ' raw,echo=0 options pass bytes through unchanged.
            Socat = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & Dir & "/dev pty,raw,echo=0,link=" & Dir & "/com") With {.UseShellExecute = False})
            ' Both links must exist before the device process is told to open the dev end.
            Do Until File.Exists(Dir & "/dev") And File.Exists(Dir & "/com")
                Threading.Thread.Sleep(20)
            Loop
            Dim psi As New ProcessStartInfo("mono", Path.Combine(Root, "stubs/device/bin/Debug/net48/HEMDevice.exe") & " " & StoreFile & " " & Dir & "/dev") With {
                .UseShellExecute = False, .RedirectStandardOutput = True}
            Dev = Process.Start(psi)
            ' Output arrives on a background thread, so each line is appended under a lock on the
            ' list.
            AddHandler Dev.OutputDataReceived, Sub(s, e)
                                                   If e.Data IsNot Nothing Then SyncLock Output : Output.Add(e.Data) : End SyncLock
                                               End Sub
            Dev.BeginOutputReadLine()
            ' The sleep gives the device process time to open its end before the program uses the
            ' com end.
            Threading.Thread.Sleep(800)
            ' Any port left open is closed before the port settings are changed. ModAddr 1 matches
            ' the "Address=1" line written by DefaultStore.
            If Common.COM.IsOpen Then Common.COM.Close()
            Common.ComStyle = 0
            Common.PortName = Dir & "/com"
            Common.BaudRate = 9600
            Common.ModAddr = 1
        End Sub

        Public Function Coils() As Dictionary(Of Integer, Integer)
            Return Parse("C")
        End Function

        ''' <summary>存储文件里的寄存器（未列出的为 0）。</summary>
        Public Function Reg(ByVal Addr As Integer) As Integer
            ' The store file is read again on every call, so the result reflects the file's
            ' contents at that moment.
            Dim r = Parse("R")
            Return If(r.ContainsKey(Addr), r(Addr), 0)
        End Function

        ''' <summary>
        ''' Each "K addr = v1 v2 …" line fills consecutive addresses from addr. A later line
        ''' overwrites earlier ones, so DefaultStore's Extra lines override the factory values.
        ''' Lines of another kind, such as "Address=1", are skipped before k(1) is read.
        ''' </summary>
        Private Function Parse(ByVal Kind As String) As Dictionary(Of Integer, Integer)
            Dim d As New Dictionary(Of Integer, Integer)
            For Each line As String In File.ReadAllLines(StoreFile)
                Dim p() As String = line.Split("="c)
                Dim k() As String = p(0).Trim().Split(" "c)
                If p.Length < 2 OrElse k(0) <> Kind Then Continue For
                Dim a As Integer = CInt(k(1))
                For Each v As String In p(1).Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                    d(a) = CInt(v)
                    a += 1
                Next
            Next
            Return d
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            ' The port is closed and Com_Err set, so the program is left disconnected. Kill
            ' errors, for a process that has already exited, are ignored.
            If Common.COM.IsOpen Then Common.COM.Close()
            Common.Com_Err = True
            For Each p As Process In {Dev, Socat}
                Try
                    If Not p.HasExited Then p.Kill()
                    p.WaitForExit(2000)
                Catch
                End Try
            Next
        End Sub
    End Class

    ''' <summary>驱动型号的通讯周期 n 步（每步一次 Main_Cycle，与主窗口定时器相同）。</summary>
    Public Sub Cycle(ByVal n As Integer)
        For i As Integer = 1 To n
            FrmMain.Hem.Main_Cycle()
            ' DoEvents after each Main_Cycle lets UI updates posted by the cycle run, as they
            ' would between timer ticks.
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>驱动通讯周期直到条件成立，最多 MaxSteps 步；返回条件是否成立。</summary>
    Public Function CycleUntil(ByVal Cond As Func(Of Boolean), Optional ByVal MaxSteps As Integer = 200) As Boolean
        ' The condition is tested before each step and once more after the last one. CycleUntil
        ' returns False instead of throwing, so callers wrap it in Assert.True.
        For i As Integer = 1 To MaxSteps
            If Cond() Then Return True
            Cycle(1)
        Next
        Return Cond()
    End Function
End Module

Public Module Stores
    ''' <summary>替身控制器的存储文件：各配置组的出厂值，外加 Extra 行。</summary>
    Public Function DefaultStore(Optional ByVal Extra As String = "") As String
        Dim sb As New Text.StringBuilder("Address=1" & vbLf)
        For Each g In {HEM4100.BigConfig_Timer, HEM4100.BigConfig_Engine, HEM4100.BigConfig_Module, HEM4100.BigConfig_Sensor,
                       HEM4100.BigConfig_Input, HEM4100.BigConfig_Output, HEM4100.BigConfig_AdjSpeed, HEM4100.BigConfig_Maintenance}
            ' Each group is written as one line at its StartAddr with all of its InitValues in
            ' order.
            sb.Append("R " & g.StartAddr & " = " & String.Join(" ", g.ConfigList.Select(Function(c) c.InitValue)) & vbLf)
        Next
        ' In Extra, "|" separates lines. Extra is appended last, so its values win in Parse.
        Return sb.ToString() & Extra.Replace("|", vbLf) & vbLf
    End Function
End Module

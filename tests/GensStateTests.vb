Imports System.Drawing
Imports System.Reflection
Imports SmartGenHEM
Imports HEM
Imports HEM4100

''' <summary>发动机状态画面（树上的 Engine Status 节点）：由 RealTimeData、BitData 和配置表刷新，断链与恢复，远程命令。</summary>
Public Class GensStateTests
    Implements IDisposable

    Private fr As Form

    ''' <summary>
    ''' xUnit disposes the class after each test, so this puts back what any test may have changed:
    ''' every config value returns to its InitValue, both data arrays are zeroed, the language is
    ''' reset, Com_Err is raised, ComData_Err is cleared and no remote command is left pending.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
        For Each g In {BigConfig_Engine, BigConfig_Module, BigConfig_Sensor, BigConfig_Input, BigConfig_Output, BigConfig_Maintenance}
            For Each c In g.ConfigList
                c.ModValue = c.InitValue
            Next
        Next
        Array.Clear(RealTimeData, 0, RealTimeData.Length)
        Array.Clear(BitData, 0, BitData.Length)
        Common.Language = Common._Language.简体中文
        Common.Com_Err = True
        Common.ComData_Err = False
        Common.ComCmd.RemoteControl = 0
    End Sub

    ''' <summary>打开画面；Linked 时链路正常（Com_Err、ComData_Err 都清）。</summary>
    Private Function Open(Optional ByVal Lang As Common._Language = Common._Language.简体中文, Optional ByVal Linked As Boolean = True) As FrmMain
        Dim main = StartMain(Lang)
        SelectNode(main, "Engine Status")
        fr = Common.fr
        Assert.Equal("Frm_GensState", fr.GetType().Name)
        ' Only Com_Err is set here. ComData_Err keeps the False that Dispose leaves, and that is
        ' what lets Linked mean a working link.
        Common.Com_Err = Not Linked
        Return main
    End Function

    ''' <summary>等过一次完整的画面定时器刷新（间隔 500 ms）。</summary>
    Private Sub Tick()
        ' 650 is 150 more than the 500 ms timer interval, so at least one refresh falls inside the
        ' wait whatever the timer's phase.
        Pump(650)
    End Sub

    Private Function V(ByVal Name As String) As String
        ' Gives the named control's Text whatever its type, and asserts compare it exactly,
        ' trailing spaces included, as in "1500 r/min ".
        Return Find(Of Control)(fr, Name).Text
    End Function

    ''' <summary>图片中心的颜色：red、gray，没有图片为 none。</summary>
    Private Function Lamp(ByVal Name As String) As String
        Dim b As Bitmap = Find(Of PictureBox)(fr, Name).Image
        If b Is Nothing Then Return "none"
        ' Only the centre pixel is read. A colour counts as red when its red channel exceeds green
        ' by more than 100, e.g. (220, 40, 40); anything else, green included, reads as gray.
        Dim c As Color = b.GetPixel(b.Width \ 2, b.Height \ 2)
        Return IIf(c.R > c.G + 100, "red", "gray")
    End Function

    Private Function Lamps(ByVal ParamArray Names() As String) As String
        ' Results are space-joined in argument order, so "red gray" from Lamps("A", "B") means A
        ' is red and B gray.
        Return String.Join(" ", Names.Select(AddressOf Lamp))
    End Function

    Private Function Items(ByVal Name As String) As String
        Dim l = Find(Of ListBox)(fr, Name)
        ' An invisible list reads as "hidden" whatever it still holds. A visible one gives its
        ' items comma-joined in display order, and a non-String item makes Cast throw.
        Return IIf(l.Visible, String.Join(",", l.Items.Cast(Of String)), "hidden")
    End Function

    ''' <summary>把 ASCII 标签写成控制器的 10 个寄存器（每个寄存器低字节在前）。</summary>
    Private Sub SetLabel(ByVal Con As BigConfig, ByVal Offset As Integer, ByVal Text As String)
        ' Padding fills unused registers with spaces, and characters past 20 are dropped. Register
        ' i takes char 2i+1 as high byte and char 2i as low, so "Door" gives &H6F44, &H726F, then
        ' &H2020. A high-position character code above 255 overflows CUShort.
        Text = Text.PadRight(20)
        For i As Integer = 0 To 9
            Con.ConfigList(Offset + i).ModValue = CUShort(AscW(Text(2 * i + 1)) * 256 + AscW(Text(2 * i)))
        Next
    End Sub

    <Fact>
    Public Sub LiveValues_FormatsUnitsMarkersAndSwitchedOffGroups()
        Open()
        ' 2305 is shown in tenths as 230.5 V, and 32767 gives the ++++ marker. 65531 read as
        ' signed 16 bits is -5 °C (23 °F), and 350 appears in kPa, bar and psi.
        RealTimeData(2) = 1500 : RealTimeData(4) = 2305 : RealTimeData(3) = 32767
        RealTimeData(10) = 65531 : RealTimeData(12) = 350
        BigConfig_Sensor.ConfigList(Config_Sensor.传感器3类型).ModValue = 1 : BigConfig_Sensor.ConfigList(Config_Sensor.传感器3显示单位).ModValue = 1 : RealTimeData(JianKong.传感器3数值) = 100   '温度 °F
        BigConfig_Sensor.ConfigList(Config_Sensor.传感器4类型).ModValue = 2 : BigConfig_Sensor.ConfigList(Config_Sensor.传感器4显示单位).ModValue = 1 : RealTimeData(JianKong.传感器4数值) = 250   '压力 bar
        BigConfig_Sensor.ConfigList(Config_Sensor.传感器6类型).ModValue = 3 : RealTimeData(JianKong.传感器6数值) = 32766                                                  '液位
        ' RealTimeData(39) and (38) form one 32-bit value, high word first: 1 * 65536 + 5 is the
        ' 65541 L of LblV_310. 32766 in (31) again gives the #### marker.
        RealTimeData(31) = 32766 : RealTimeData(32) = 90 : RealTimeData(37) = 125 : RealTimeData(39) = 1 : RealTimeData(38) = 5
        ' Hours, minutes and seconds come from 80 to 82 (1234:05:07), and the date and time from
        ' 73 to 78, where year 24 shows as 2024.
        RealTimeData(80) = 1234 : RealTimeData(81) = 5 : RealTimeData(82) = 7 : RealTimeData(56) = 12 : RealTimeData(7) = 30
        RealTimeData(73) = 24 : RealTimeData(74) = 3 : RealTimeData(75) = 9 : RealTimeData(77) = 8 : RealTimeData(78) = 5
        BigConfig_Maintenance.ConfigList(20).ModValue = 1 : RealTimeData(90) = 10 : RealTimeData(92) = 5
        Tick()
        Assert.Equal({"1500 r/min ", "230.5 V ", "++++ V", "-5°C,23°F", "350kPa,3.50bar,50.75psi"}, {V("LblV_11"), V("LblV_12"), V("LblV_13"), V("LblV_20"), V("LblV_21")})
        ' LblV_22 to LblV_25 follow sensors 3 to 6: 100 in °F is 212°F, 250 in bar is 2.50bar, and
        ' 32766 is ####. Sensor 5 keeps its initial type, so its label shows - - - and is
        ' disabled.
        Assert.Equal({"212°F", "2.50bar", "- - -", "####%"}, {V("LblV_22"), V("LblV_23"), V("LblV_24"), V("LblV_25")})
        Assert.Equal({"可编程传感器1", "可编程传感器3"}, {V("LblC_22"), V("LblC_24")})
        Assert.False(Find(Of Label)(fr, "LblV_24").Enabled)
        Assert.Equal({"####kPa", "90°C,194°F", "12.5 L/h", "65541 L"}, {V("LblV_31"), V("LblV_32"), V("LblV_39"), V("LblV_310")})
        Assert.Equal({"1234:05:07", "12", "30m³/h", "2024-03-09", "08:05:00"}, {V("LblV_51"), V("LblV_53"), V("LblV_72"), V("LblV_101"), V("LblV_102")})
        Assert.Equal({"- - -", "10:00:05"}, {V("LblV_1201"), V("LblV_1202")})

        '组关闭：ECU 数据组、燃油压力单位 0；流量单位换成 L/s；用户标签代替传感器名
        BigConfig_Engine.ConfigList(Config_Engine.涡轮增压排气压力显示单位).ModValue = 0
        BigConfig_Sensor.ConfigList(Config_Sensor.燃油压力单位).ModValue = 0
        BigConfig_Sensor.ConfigList(Config_Sensor.流量显示单位).ModValue = 1
        SetLabel(BigConfig_Sensor, Config_Sensor.传感器3字符串, "Oil Temp")
        Tick()
        ' The turbo exhaust pressure unit 0 set above disables GroupBox3 and blanks LblV_31 and
        ' LblV_310.
        Assert.False(Find(Of GroupBox)(fr, "GroupBox3").Enabled)
        Assert.Equal({"- - -", "- - -"}, {V("LblV_31"), V("LblV_310")})
        Assert.False(Find(Of Label)(fr, "LblV_21").Enabled)
        ' Fuel pressure unit 0 leaves LblV_21 disabled with ++++ in all three units instead of
        ' 350. Flow unit 1 changes only the suffix of the same 30.
        Assert.Equal({"++++kPa,++++bar,++++psi", "30L/s", "Oil Temp"}, {V("LblV_21"), V("LblV_72"), V("LblC_22")})
    End Sub

    <Fact>
    Public Sub AlarmLists_NameSetBitsWithCountsAndUserLabels_HideWhenClear()
        Open()
        SetLabel(BigConfig_Input, Config_Input.开关量输入口1显示字符串, "Door")
        SetLabel(BigConfig_Sensor, Config_Sensor.传感器4字符串, "Tank")
        ' Shutdown bits start at BitData(1), 16 per word, bit 0 first. Word 3 therefore holds 32
        ' to 47, so &H401 sets 32 and 42, and word 6 bit 15 is 95.
        BitData(1) = 1                        '停机 0：紧急停机
        BitData(3) = &H401                    '停机 32：输入口1（标签），42：可编程传感器2高（标签）
        BitData(6) = &H8000                   '停机 95
        ' Warnings start at word 20, so &H400 in word 25 is (25 - 20) * 16 + 10 = 90. Indications
        ' start at word 31, so word 34 bit 0 is 48.
        BitData(20) = 3 : BitData(25) = &H400 '警告 0、1、90
        BitData(34) = 1                       '指示 48：维护1到期
        Tick()
        ' Entries with no name or label are listed by bit number plus one (95 becomes 停机报警96), in
        ' ascending bit order, and each heading counts its entries.
        Assert.Equal("紧急停机,Door,Tank高,停机报警96", Items("ListBox1"))
        Assert.Equal("停机报警(4)", V("Lbl_Alarm1"))
        Assert.Equal("警告1,警告2,警告91", Items("ListBox4"))
        Assert.Equal("警告(3)", V("Lbl_Alarm4"))
        Assert.Equal("维护1到期", Items("ListBox5"))
        Assert.Equal("指示(1)", V("Lbl_Alarm5"))

        BitData(1) = 0 : BitData(3) = 0 : BitData(6) = 0 : BitData(20) = 0 : BitData(25) = 0
        BitData(32) = 1                       '指示 16
        Tick()
        ' Clearing every bit of a kind hides its list and its heading. Indication 16 sorts ahead
        ' of 48.
        Assert.Equal({"hidden", "hidden", "指示17,维护1到期"}, {Items("ListBox1"), Items("ListBox4"), Items("ListBox5")})
        Assert.False(Find(Of Label)(fr, "Lbl_Alarm1").Visible)
        BitData(32) = 0 : BitData(34) = 0
        Tick()
        Assert.Equal("hidden", Items("ListBox5"))
    End Sub

    <Fact>
    Public Sub InputsOutputsLamps_FollowBitData_ModeFollowsPriorityInEachLanguage()
        ' Per language, in order: the names of input 1, input 3, output 1 and output 2, then the
        ' mode texts for stop lamp, auto start inhibit, auto lamp, drop speed and state 3.
        Dim modes = New Dictionary(Of Common._Language, String()) From {
            {Common._Language.简体中文, {"远程起动", "输入口3", "远程控制", "输出口2", "停机模式", "自动开机禁止", "自动模式", "降速", "状态3"}},
            {Common._Language.繁体中文, {"遠程起動", "輸入口3", "遠程控制", "輸出口2", "停機模式", "自動開機禁止", "自動模式", "降速", "狀態3"}},
            {Common._Language.English, {"Remote Start", "Input 3", "Remote Control", "Output 2", "Stop Mode", "Auto Start Inhibit", "Auto Mode", "Drop Speed", "State 3"}}}
        For Each L In modes.Keys
            Dim t = modes(L)
            Open(L)
            BigConfig_Input.ConfigList(Config_Input.开关量输入口1设置).ModValue = 2       '远程起动
            SetLabel(BigConfig_Input, Config_Input.开关量输入口2显示字符串, "Pump On")
            BigConfig_Output.ConfigList(Config_Output.开关量输出口1设置).ModValue = ParaSet_HEM4100.OutputRemoteControl
            ' In BitData(35) bit 0 lights Pic_Stop and bits 1 to 5 light inputs 1 to 5, so &H15
            ' turns Pic_Stop, Input2 and Input4 red.
            BitData(35) = &H15                  '急停、输入口 2、4
            ' In BitData(37) bit 0 is output 1 and bit 6 is Pic_Start. Likewise &H300 in
            ' BitData(0) sets bits 8 and 9, read back as PictureBox6 and PictureBox7.
            BitData(37) = &H41                  '输出口 1、远程起动
            BitData(0) = &H300                  '停止灯、自动灯
            BitData(43) = 1 << JianKong44.自动开机禁止
            Tick()
            Assert.Equal({t(0), "Pump On", t(1), t(2), t(3)}, {V("LblC_41"), V("LblC_42"), V("LblC_43"), V("LblC_81"), V("LblC_82")})
            Assert.Equal("red gray red gray red gray", Lamps("Pic_Stop", "Pic_Input1", "Pic_Input2", "Pic_Input3", "Pic_Input4", "Pic_Input5"))
            Assert.Equal("red gray gray gray gray gray red", Lamps("Pic_Output1", "Pic_Output2", "Pic_Output3", "Pic_Output4", "Pic_Output5", "Pic_Output6", "Pic_Start"))
            Assert.Equal("red red gray gray", Lamps("PictureBox6", "PictureBox7", "PictureBox8", "PictureBox9"))
            ' Output 1 is set to remote control, so its button is enabled. Output 2 keeps its
            ' initial setting, so Btn_21 stays disabled.
            Assert.True(Find(Of Button)(fr, "Btn_12").Enabled)
            Assert.False(Find(Of Button)(fr, "Btn_21").Enabled)
            Assert.Equal(t(4), V("LblV_111"))   '停止灯先于自动开机禁止
            BitData(35) = 0 : BitData(0) = &H200
            Tick()
            Assert.Equal("gray gray", Lamps("Pic_Stop", "Pic_Input2"))
            Assert.Equal(t(5), V("LblV_111"))   '自动开机禁止先于自动灯
            BitData(43) = 0
            Tick()
            Assert.Equal(t(6), V("LblV_111"))
            ' Drop speed wins although the auto lamp bit &H200 is still set.
            BitData(43) = 1 << JianKong44.降速    '运行中的降速不看待机的各项
            Tick()
            Assert.Equal(t(7), V("LblV_111"))
            ' RealTimeData(46) = 3 selects the state text, and 47 is shown as seconds on LblV_112,
            ' with the auto lamp bit still set.
            BitData(43) = 0 : RealTimeData(46) = 3 : RealTimeData(47) = 9
            Tick()
            Assert.Equal({t(8), "9 s"}, {V("LblV_111"), V("LblV_112")})
            Assert.True(Find(Of Label)(fr, "LblV_112").Visible)
        Next
    End Sub

    <Fact>
    Public Sub LinkDown_ShowsInitViewAndDisablesGroups_RecoversWhenLinkReturns()
        Open()
        RealTimeData(2) = 1500 : BitData(0) = &H100 : BitData(1) = 1 : BitData(37) = 1
        BigConfig_Output.ConfigList(Config_Output.开关量输出口1设置).ModValue = ParaSet_HEM4100.OutputRemoteControl
        Tick()
        Assert.Equal("紧急停机", Items("ListBox1"))
        For Each Flag In {"Com_Err", "ComData_Err"}
            ' Setting the flags by name through reflection lets one loop body cover both, and each
            ' flag alone must bring up the init view.
            GetType(Common).GetField(Flag).SetValue(Nothing, True)
            Tick()
            Assert.Equal({"- - -", "- - -", "- - -"}, {V("LblV_11"), V("LblV_101"), V("LblV_31")})
            ' Pic_Stop loses its image entirely and reads none, while the other lamps turn gray.
            Assert.Equal("gray gray none", Lamps("PictureBox6", "Pic_Output1", "Pic_Stop"))
            Assert.Equal("hidden", Items("ListBox1"))
            Assert.False(Find(Of Label)(fr, "Lbl_Alarm1").Visible)
            Assert.False(Find(Of GroupBox)(fr, "GroupBox3").Enabled)
            Assert.False(Find(Of Panel)(fr, "Panel2").Enabled)
            Assert.False(Find(Of Button)(fr, "Btn_11").Enabled)
            GetType(Common).GetField(Flag).SetValue(Nothing, False)
            ' RealTimeData and BitData are untouched while the link is down, so clearing the flag
            ' alone must restore the earlier values, lamps, alarm list and enabled controls.
            Tick()
            Assert.Equal("1500 r/min ", V("LblV_11"))
            Assert.Equal("red red", Lamps("PictureBox6", "Pic_Output1"))
            Assert.Equal("紧急停机", Items("ListBox1"))
            Assert.True(Find(Of GroupBox)(fr, "GroupBox3").Enabled)
            Assert.True(Find(Of Panel)(fr, "Panel2").Enabled)
            Assert.True(Find(Of Button)(fr, "Btn_11").Enabled)
        Next
    End Sub

    <Fact>
    Public Sub RemoteCommands_FromButtonsAndKeys_ReachTheDeviceCoils()
        Dim main = StartMain()
        '输出口 1、6 设为远程控制（控制器里的值，画面每 7 次轮询重读一次）
        Using dev As New Device(DefaultStore("R 1700 = 1 0 0 0 0 1"))
            Assert.True(CycleUntil(Function() Not Common.Com_Err And Common.WorkNum > 2))
            SelectNode(main, "Engine Status")
            fr = Common.fr
            Dim Btn1 = Find(Of Button)(fr, "Btn_11"), Btn2 = Find(Of Button)(fr, "Btn_21")
            Tick()
            Assert.True(Common.ComCmd.ReadMonitorData)
            ' Output 6's setting is known only once it has been read from the device, so the test
            ' waits on that value rather than a fixed time.
            Assert.True(CycleUntil(Function() BigConfig_Output.ConfigList(Config_Output.开关量输出口6设置).ModValue = ParaSet_HEM4100.OutputRemoteControl))
            Tick()
            Assert.True(Btn1.Enabled)
            Assert.False(Btn2.Enabled)
            '命令号：输出口 N 合 3+2N、分 4+2N；面板键 0 停机、1 自动、2 手动、3 报警复位、4 起动
            Dim Clicks As New List(Of KeyValuePair(Of String, Integer)) From {
                New KeyValuePair(Of String, Integer)("Btn_11", 5), New KeyValuePair(Of String, Integer)("Btn_62", 16),
                New KeyValuePair(Of String, Integer)("PictureBox10", 0), New KeyValuePair(Of String, Integer)("PictureBox13", 3),
                New KeyValuePair(Of String, Integer)("PictureBox14", 4)}
            For Each c In Clicks
                Dim ctl = Find(Of Control)(fr, c.Key)
                ' OnClick is Protected on Control, so it is reached through reflection. This
                ' raises Click the same way on Buttons and PictureBoxes, which lack PerformClick.
                GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, {EventArgs.Empty})
                ' RemoteControl holds the command plus one, so 0 can mean nothing pending: Btn_11
                ' stores 6 for command 5.
                Assert.Equal(c.Value + 1, Common.ComCmd.RemoteControl)
                ' The command number is the coil address the device records. Once it has arrived,
                ' RemoteControl must be back at 0.
                Assert.True(CycleUntil(Function() dev.Coils().ContainsKey(c.Value)), c.Key)
                Assert.Equal(0, Common.ComCmd.RemoteControl)
            Next
            ' Only key presence was checked above. Coil 16 (open output 6) must also carry &HFF00,
            ' the Modbus value for switching a coil on.
            Assert.Equal(&HFF00, dev.Coils()(16))
        End Using
    End Sub
End Class
